' Lets the user find an airfield in a SQL Server Compact database by name, ICAO, IATA, FAA or
' ident, step through the matches, and see the country flag and a satellite map of each one. Each
' search fills dsAirfields and resets recNO to 0, and DispLine then shows row recNO, looks up its
' country and flag, and calls DrawMap. The data objects are created by type name at load time and
' are typed Object, so every call on them is late-bound. OK copies the current row into the
' g-prefixed variables and saves the search mode, and Cancel sets gname to "-1" instead. The
' editor buttons hide this form, show AirfieldEditor modally, then search again.
Imports System.IO

Partial Public Class AirfieldSelector
    ''' <summary>
    ''' Command and adapter for the AIRPORTS search. The adapter uses this command as its select
    ''' command, so search only has to change the text and parameters before Fill.
    ''' </summary>
    Private AfldSelCom As Object
    Private AfldDA As Object = New Object
    ''' <summary>
    ''' Second command and adapter, used by DispLine for the country row and then the flag image.
    ''' </summary>
    Private AfldSelCountryCom As Object
    Private AfldCountryDA As Object = New Object
    ''' <summary>
    ''' True while the map panel is collapsed or there is no internet connection. DrawMap does
    ''' nothing while it is set.
    ''' </summary>
    Private hideMap As Boolean = False
    ''' <summary>
    ''' Makes sure DocumentCompleted is subscribed only once, however many times DrawMap runs.
    ''' </summary>
    Private mapHandlerAdded As Boolean = False
    Private dsAirfields As New DataSet("dsAirfields")
    Private dsCountry As New DataSet("dscountry")
    ''' <summary>
    ''' Index of the row in dsAirfields.Tables(0) that DispLine shows. Previous and Next move it,
    ''' and search resets it to 0.
    ''' </summary>
    Private recNO As Integer
    ''' <summary>
    ''' 0 = name, 1 = ICAO or FAA, 2 = IATA, 3 = FAA, 4 = exact ident. Chooses the query in search
    ''' and is saved on OK.
    ''' </summary>
    Private searchtype As Integer
    Private afldID As String
    ''' <summary>
    ''' While True, programmatic changes to Txt do not start a new search.
    ''' </summary>
    Private updateing As Boolean = False

    Private Sub AfldSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The SqlServerCe types are created by name through asm35, so these fields can only be
        ' Object.
        AfldSelCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        AfldDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        AfldSelCountryCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        AfldCountryDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        AfldDA.SelectCommand = AfldSelCom
        AfldCountryDA.SelectCommand = AfldSelCountryCom

        ' With an empty box, the saved mode is restored. PerformClick on a radio button raises its
        ' CheckedChanged handler, which sets searchtype and runs search.
        If Txt.Text.Trim.Length = 0 Then
            searchtype = My.Settings.SearchType
            Select Case searchtype
                Case 0
                    RadName.PerformClick()
                Case 1
                    RadICAO.PerformClick()
                Case 2
                    RadIATA.PerformClick()
                Case 3
                    RadFAA.PerformClick()
                Case 4
                    search()
                    Txt.Text = LabName.Text
                    searchtype = 0
            End Select
        End If

        Me.Location = My.Settings.AirfieldSelectorLocation

        'check for connection to internet
        If Not InternetConnectionAvailable() Then
            ButHideMap.Visible = False
            hideMap = True
            ' 385 is the form width without the map panel, and ButHideMap uses 770 with it.
            Me.Width = 385
            WebBrowser1.Visible = False
            TrackBarZoom.Visible = False
        End If

        ' Text placed in Txt before the form loads is searched at once.
        If Txt.Text.Trim.Length > 0 Then
            search()

        End If
    End Sub

    Private Sub AirfieldSelector_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'ensures the save does not happen offscreen
        If Me.Top < 0 Then Me.Top = 0
        If Me.Left < 0 Then Me.Left = 0

        ' Load reads this setting back as the form's start location.
        My.Settings.AirfieldSelectorLocation = Me.Location
        My.Settings.Save()
    End Sub

    Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        ' "-1" instead of a name separates a cancel from an OK.
        gname = "-1"
        Me.Close()
    End Sub

    Private Sub RadName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadName.CheckedChanged
        If RadName.Checked Then
            searchtype = 0
            search()
            Txt.Focus()

        End If
    End Sub

    Private Sub RadICAO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadICAO.CheckedChanged
        If RadICAO.Checked Then
            searchtype = 1
            search()
            Txt.Focus()

        End If
    End Sub

    Private Sub RadIATA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadIATA.CheckedChanged
        If RadIATA.Checked Then
            searchtype = 2
            search()
            Txt.Focus()

        End If
    End Sub

    Private Sub RadFAA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadFAA.CheckedChanged
        If RadFAA.Checked Then
            searchtype = 3
            search()
            Txt.Focus()

        End If
    End Sub

    Private Sub DispLine()
        ' Any failing line is skipped and the next one runs. An out-of-range recNO, a short ICAO
        ' or a missing country row therefore leaves the earlier values in place instead of
        ' throwing.
        On Error Resume Next
        Dim flagID As Integer = 0

        LabName.Text = dsAirfields.Tables(0).Rows(recNO)("aName")
        LabSname.Text = dsAirfields.Tables(0).Rows(recNO)("SName")
        LabICAO.Text = dsAirfields.Tables(0).Rows(recNO)("ICAO")
        ' Appending "" turns a DBNull IATA or FAA into an empty string.
        LabIATA.Text = dsAirfields.Tables(0).Rows(recNO)("IATA") & ""
        LabFAA.Text = dsAirfields.Tables(0).Rows(recNO)("FAA") & ""
        Lat.Degrees = CDbl(dsAirfields.Tables(0).Rows(recNO)("Lat").ToString)
        Lon.Degrees = CDbl(dsAirfields.Tables(0).Rows(recNO)("Lon").ToString)
        afldID = dsAirfields.Tables(0).Rows(recNO)("Ident").ToString

        ' The navigation buttons are enabled only when there is a row in that direction. For
        ' example, with 3 rows, recNO 2 disables Next.
        If recNO = 0 Then
            ButPrevious.Enabled = False
        Else
            ButPrevious.Enabled = True
        End If
        If recNO = dsAirfields.Tables(0).Rows.Count - 1 Then
            ButNext.Enabled = False
        Else
            ButNext.Enabled = True
        End If
        If LabICAO.Text <> "" Then
            ' The first two ICAO characters are matched as a prefix against country.des. For a
            ' code XXYY the pattern is "XX%", and top(1) takes the first match.
            Dim sICAO As String = LabICAO.Text.Substring(0, 2)
            AfldSelCountryCom.CommandText = "Select top(1) * from country where des like @des"
            AfldSelCountryCom.Parameters.Clear()
            AfldSelCountryCom.Parameters.AddWithValue("@des", Trim(sICAO) & "%")
            AfldSelCountryCom.CommandType = CommandType.Text
            AfldSelCountryCom.Connection = SecureCon
            dsCountry.Clear()
            AfldCountryDA.Fill(dsCountry)
            LabCountry.Text = dsCountry.Tables(0).Rows(0)("country")
            flagID = CInt(dsCountry.Tables(0).Rows(0)("flagID"))
        End If


        ' flagID stays 0 when the ICAO is empty or the country lookup fails, so the old flag is
        ' cleared rather than left showing.
        If flagID <> 0 Then
            AfldSelCountryCom.Parameters.Clear()
            AfldSelCountryCom.CommandText = "Select FlagImage from Flags where ID = " & flagID


            ' ExecuteScalar needs an open connection, unlike the adapter Fill calls.
            SecureCon.open()

            Using flagStream As New MemoryStream(CType(AfldSelCountryCom.executescalar(), Byte()), False)
                Using flagImage As System.Drawing.Image = System.Drawing.Image.FromStream(flagStream)
                    ' Image.FromStream needs its stream for the life of the image, so a Bitmap
                    ' copy is kept and the stream can be disposed.
                    PicFlag.Image = New System.Drawing.Bitmap(flagImage)
                End Using
            End Using

            SecureCon.close()
        Else
            PicFlag.Image = Nothing
        End If

        If LabName.Text.Length > 0 Then
            ButEdit.Enabled = True
            DrawMap()
        End If
    End Sub


    ''' <summary>
    ''' Builds a static-map image request centred on the current coordinates with one marker, at the
    ''' TrackBarZoom zoom level. The browser stays hidden until WebpageLoaded shows the finished
    ''' page.
    ''' </summary>
    Private Sub DrawMap()
        If hideMap = False Then
            Try
                WebBrowser1.Visible = False
                Dim latText As String = String.Empty
                Dim lonText As String = String.Empty
                Dim sb As New System.Text.StringBuilder

                ' Invariant culture keeps a '.' decimal separator under locales that use ',',
                ' because a comma would break the coordinate pair.
                latText = Me.Lat.Degrees.ToString(System.Globalization.CultureInfo.InvariantCulture)
                lonText = Me.Lon.Degrees.ToString(System.Globalization.CultureInfo.InvariantCulture)

                sb.Append("http://maps.googleapis.com/maps/api/staticmap?center=")
                ' %2C and %7C are the URL encodings of ',' and '|'.
                sb.Append(latText + "%2C")
                sb.Append(lonText)
                sb.Append("&markers=color:blue%7Clabel:%7C")
                sb.Append(latText + "%2C")
                sb.Append(lonText)
                sb.Append("&output=embed&zoom=")
                sb.Append(TrackBarZoom.Value.ToString)
                sb.Append("&size=350x290&maptype=satellite&sensor=false")

                If Not mapHandlerAdded Then
                    AddHandler WebBrowser1.DocumentCompleted, AddressOf Me.WebpageLoaded
                    mapHandlerAdded = True
                End If
                WebBrowser1.Navigate(sb.ToString)
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString, "Error")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' DocumentCompleted handler. It shows the browser only once the map has loaded, so a
    ''' half-drawn page is never visible.
    ''' </summary>
    Public Sub WebpageLoaded()
        WebBrowser1.Visible = True
    End Sub

    Private Sub ButPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPrevious.Click
        ' ButPrevious and ButNext are disabled at the ends, so recNO stays within the rows of the
        ' current result.
        recNO -= 1
        DispLine()
    End Sub

    Private Sub ButNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNext.Click
        recNO += 1
        DispLine()
    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        glat = Lat.Degrees
        glon = Lon.Degrees
        gname = LabName.Text
        gSname = LabSname.Text
        gicao = LabICAO.Text
        giata = LabIATA.Text
        gfaa = LabFAA.Text
        gafldID = afldID
        ' The chosen mode is saved so the next Load selects the same radio button.
        My.Settings.SearchType = searchtype
        My.Settings.Save()

        Me.Close()
    End Sub

    Private Sub Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt.TextChanged
        If Not updateing Then search()
    End Sub

    Private Sub search()
        ' A failure before the Fill jumps to L0 and skips DispLine. Cases 1 to 4 switch to Resume
        ' Next just before Fill, so a failed Fill there still reaches DispLine.
        On Error GoTo L0

        recNO = 0

        Select Case searchtype

            Case 0

                AfldSelCom.Parameters.Clear()
                ' The length of the untrimmed text is compared after a late-bound string-to-number
                ' conversion. "Heat" (4) matches anywhere as "%Heat%", while "Hea" (3) matches
                ' only as a prefix, "Hea%". The match runs on aName and SName joined together.
                If Trim(CStr(Txt.Text.Length)) > 3 Then
                    AfldSelCom.CommandText = "Select * from AIRPORTS where [aName] + [SName] like @name order by aName"
                    AfldSelCom.Parameters.AddWithValue("@name", "%" & Txt.Text.Trim & "%")
                Else
                    AfldSelCom.CommandText = "Select * from AIRPORTS where [aName] + [SName] like @name order by aName"
                    AfldSelCom.Parameters.AddWithValue("@name", Txt.Text.Trim & "%")
                End If

                AfldSelCom.CommandType = CommandType.Text
                AfldSelCom.Connection = SecureCon
                dsAirfields.Clear()
                AfldDA.Fill(dsAirfields)

            Case 1

                ' The same prefix is tried against both ICAO and FAA, so one entry finds either
                ' code.
                AfldSelCom.CommandText = "Select * from AIRPORTS where ICAO like @icao OR FAA like @faa order by ICAO, FAA"
                AfldSelCom.Parameters.Clear()
                AfldSelCom.Parameters.AddWithValue("@icao", Trim(Txt.Text) & "%")
                AfldSelCom.Parameters.AddWithValue("@faa", Trim(Txt.Text) & "%")
                AfldSelCom.CommandType = CommandType.Text
                AfldSelCom.Connection = SecureCon
                dsAirfields.Clear()
                On Error Resume Next
                AfldDA.Fill(dsAirfields)

            Case 2

                AfldSelCom.CommandText = "Select * from AIRPORTS where IATA like @iata order by IATA"
                AfldSelCom.Parameters.Clear()
                AfldSelCom.Parameters.AddWithValue("@iata", Trim(Txt.Text) & "%")
                AfldSelCom.CommandType = CommandType.Text
                AfldSelCom.Connection = SecureCon
                dsAirfields.Clear()
                On Error Resume Next
                AfldDA.Fill(dsAirfields)

            Case 3

                AfldSelCom.CommandText = "Select * from AIRPORTS where FAA like @faa order by FAA"
                AfldSelCom.Parameters.Clear()
                AfldSelCom.Parameters.AddWithValue("@faa", Trim(Txt.Text) & "%")
                AfldSelCom.CommandType = CommandType.Text
                AfldSelCom.Connection = SecureCon
                dsAirfields.Clear()
                On Error Resume Next
                AfldDA.Fill(dsAirfields)

            Case 4

                AfldSelCom.CommandText = "Select * from AIRPORTS where IDENT like @ident"
                AfldSelCom.Parameters.Clear()
                ' No wildcard is added here, so the ident must match exactly. ButAdd uses this to
                ' reselect a newly added airfield.
                AfldSelCom.Parameters.AddWithValue("@ident", Trim(Txt.Text))
                AfldSelCom.CommandType = CommandType.Text
                AfldSelCom.Connection = SecureCon
                dsAirfields.Clear()
                On Error Resume Next
                AfldDA.Fill(dsAirfields)

        End Select

        DispLine()
L0:

    End Sub

    Private Sub ButEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButEdit.Click
        Try
            ' Passes the shown row's Ident to the editor. With no rows the lookup throws and an
            ' empty Ident is passed.
            gafldID = dsAirfields.Tables(0).Rows(recNO)("Ident")
        Catch
            gafldID = ""
        End Try
        Dim EARF As New AirfieldEditor
        Me.Hide()
        EARF.ShowDialog()
        Me.Show()
        ' After editing, the list is reloaded by the name left in gname.
        Txt.Text = gname
        RadName.PerformClick()
    End Sub

    Private Sub ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click
        gafldID = ""
        Dim EARF As New AirfieldEditor
        EARF.AddButton.PerformClick()
        Me.Hide()
        EARF.ShowDialog()
        Me.Show()
        ' A non-empty gid after the editor closes means a record was added. RadName sets name
        ' mode, then mode 4 finds the new row by ident.
        If gid <> "" Then
            RadName.PerformClick()
            searchtype = 4
            Txt.Text = gid
            gid = ""
            search()
            gafldID = dsAirfields.Tables(0).Rows(recNO)("Ident")
            ' Shows the short name without another search, so the new row stays selected.
            updateing = True
            Txt.Text = LabSname.Text
            updateing = False
        End If
        ' Resets the mode so later typing searches by name again.
        searchtype = 0
    End Sub

    Private Sub TrackBarZoom_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarZoom.Scroll
        DrawMap()
    End Sub

    Private Sub ButHideMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButHideMap.Click
        ' The button text holds the panel state: ">>" means collapsed. Expanding redraws the map
        ' at the current zoom.
        If ButHideMap.Text = ">>" Then
            ButHideMap.Text = "<<"
            hideMap = False
            Me.Width = 770
            TrackBarZoom.Visible = True
            DrawMap()
        Else
            ButHideMap.Text = ">>"
            hideMap = True
            Me.Width = 385
            WebBrowser1.Visible = False
            TrackBarZoom.Visible = False
        End If

    End Sub
End Class
