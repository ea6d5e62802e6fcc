' Edits rows of tblPeople one person at a time. A background worker fills PersonCombo with every
' txtPeople_Initial_LastName, Buscador_Controls loads the chosen row into the boxes and GetPic
' loads its photo, and Save_Controls writes the boxes back with UPDATE or INSERT and stores any
' newly picked photo. The late-bound command objects are created in Load, which must run before
' Shown calls Buscador_Controls and starts the worker. Each database step shares
' AppHelpers.GetLogbookConnection, opening it only when closed and closing it afterwards. Form
' fields tie the steps together: fpic picks UPDATE or INSERT, _picName carries a picked photo to
' the next save, and AppHelpers.PersonKey keys the photo queries.
Imports System.ComponentModel
Imports System.IO

Public NotInheritable Class PersonEditorForm
    ''' <summary>
    ''' Path of the resized JPEG that PhotoBox_Click writes to the temp folder. Save_Controls stores
    ''' its bytes, deletes the file and resets this to empty, so an empty value means no new photo
    ''' is waiting to be saved.
    ''' </summary>
    Private _picName As String = String.Empty
    ''' <summary>
    ''' The command, adapter and builder fields are typed Object and created by name in Load, so
    ''' every member call on them is late-bound. cmdPeoples serves both the name-list query and the
    ''' single-row query, and it is the SelectCommand of both adapters.
    ''' </summary>
    Private cmdPeoples As Object
    Private cmdPicture As Object
    Private daPeoples As Object
    Private cmdPeopleUpdate As Object
    Private commandBuilder As Object = New Object
    Private daList As Object
    Dim dtfr As New DataSet
    Dim dtPart As New DataSet
    Dim dtNotes As New DataSet
    ''' <summary>
    ''' Set to True only when Buscador_Controls reads a full row. Save_Controls sends an UPDATE when
    ''' it is True and an INSERT when it is False.
    ''' </summary>
    Dim fpic As Boolean = False
    Private WithEvents bgwPeople As BackgroundWorker = New BackgroundWorker
    ''' <summary>
    ''' Starts True so PersonCombo_SelectedIndexChanged ignores selection changes until the first
    ''' Buscador_Controls run clears it in its Finally block.
    ''' </summary>
    Dim _dirty As Boolean = True
    ''' <summary>
    ''' Filled by DoWork on the worker thread and read by RunWorkerCompleted on the UI thread, so
    ''' controls are touched only after the query is done.
    ''' </summary>
    Private mCboPeopleList As List(Of String)

    Private Sub PopulatecboFrom()
        ' BackgroundWorker.RunWorkerAsync throws InvalidOperationException if the worker is still
        ' busy, so a second call must wait until RunWorkerCompleted has run.
        bgwPeople.RunWorkerAsync()
    End Sub

#Region "Methods"

    ''' <summary>
    ''' Runs on a thread-pool thread and touches no controls. It only gathers the names, sorted by
    ''' the ORDER BY, into mCboPeopleList.
    ''' </summary>
    Private Sub bgwPeople_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwPeople.DoWork


        Try
            cmdPeoples.CommandText = "SELECT txtPeople_Initial_LastName FROM tblPeople ORDER BY txtPeople_Initial_LastName"
            cmdPeoples.CommandType = CommandType.Text
            cmdPeoples.Connection = AppHelpers.GetLogbookConnection()

            ' The list is replaced on each run, so names from an earlier run never pile up.
            mCboPeopleList = New List(Of String)

            ' The shared connection is opened only when closed, and the Finally block closes it,
            ' so it is closed again after each run.
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
                AppHelpers.GetLogbookConnection().Open()
            End If
            Dim tmp As Object = cmdPeoples.ExecuteReader()
            While tmp.Read()
                ' ToString turns a NULL name (DBNull) into an empty string instead of failing.
                mCboPeopleList.Add(tmp(0).ToString())
            End While

        Finally
            AppHelpers.GetLogbookConnection().Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the UI thread once DoWork ends. It swaps in the new list and then restores the
    ''' current person from AppHelpers.PersonKey.
    ''' </summary>
    Private Sub bgwPeople_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwPeople.RunWorkerCompleted
        PersonCombo.Items.Clear()
        PersonCombo.Items.AddRange(mCboPeopleList.ToArray())

        ' When PersonKey is Nothing or empty, the fallback entry "Other" is the one tried for
        ' selection.
        Dim _predtxt As String = If(String.IsNullOrEmpty(AppHelpers.PersonKey), "Other", AppHelpers.PersonKey)


        ' Items.Add does not check for an existing entry. For example, with items {"A Smith"},
        ' text "B Jones" and PersonKey "A Smith", a second "A Smith" is added and selected. An
        ' empty PersonKey adds an empty item.
        If PersonCombo.Items.Count > 0 AndAlso PersonCombo.Text <> "Other" AndAlso PersonCombo.Text <> AppHelpers.PersonKey Then
            PersonCombo.Items.Add(AppHelpers.PersonKey)
            PersonCombo.Text = AppHelpers.PersonKey
        ElseIf PersonCombo.Items.Contains(_predtxt) Then
            PersonCombo.Text = _predtxt
        End If

        ' Whatever the branches above chose, a non-empty key wins: the text is set to it and the
        ' row is reloaded, so the boxes match the key.
        If AppHelpers.PersonKey <> String.Empty Then
            PersonCombo.Text = AppHelpers.PersonKey
            EditButton.Enabled = True
            Buscador_Controls()
        End If

    End Sub
#End Region

    Private Sub PhotoBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhotoBox.Click
        ' txtFam2 is enabled only in edit mode (EnableControls), so clicking the photo does
        ' nothing while browsing.
        If txtFam2.Enabled Then
            Dim imgDir As String = My.Settings.PicFileName
            ' PicFileName holds the last picked file. When it is empty, the dialog opens in the
            ' user's My Pictures folder.
            If imgDir = String.Empty Then imgDir = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)

            With PictureDialog
                .Title = "Open image file..."
                .FileName = String.Empty
                .InitialDirectory = imgDir
                .Filter = "JPG Files|*.jpg"

                ' Any result other than Cancel counts as a pick.
                If PictureDialog.ShowDialog() <> DialogResult.Cancel Then
                    My.Settings.PicFileName = .FileName
                    My.Settings.Save()

                    Dim tmpImg As New Bitmap(AppHelpers.LoadImageWithOrientation(.FileName))
                    ' The stored copy is always stretched to 156x202 pixels with no regard for
                    ' aspect ratio, while PhotoBox shows the full-size image.
                    Dim img As New Bitmap(156, 202)
                    Dim g As Graphics = Graphics.FromImage(img)
                    g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(tmpImg, 0, 0, 156, 202)
                    PhotoBox.Image = AppHelpers.LoadImageWithOrientation(.FileName)

                    Try
                        ' If building the temp name fails, _picName keeps its earlier value and
                        ' the Save below writes to that path.
                        _picName = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
                    Catch
                        MessageBox.Show("Problem with temporary file names", String.Empty, MessageBoxButtons.OK)
                    End Try

                    img.Save(_picName, System.Drawing.Imaging.ImageFormat.Jpeg)
                    img.Dispose()
                    tmpImg.Dispose()
                Else
                    ' Cancelling the dialog offers to clear the stored photo. The key is
                    ' cboCBadgeNomenclature.Text, which in edit mode holds the name EnableControls
                    ' copied from PersonCombo.
                    Dim dbCommand As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
                    dbCommand.Connection = AppHelpers.GetLogbookConnection()
                    dbCommand.CommandType = CommandType.Text

                    If MessageBox.Show("An attachment of the selected badges is cound." & vbCr &
                                       "Do you want to remove it?",
                                       "Attachment",
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Question
                                       ) = DialogResult.Yes Then
                        ' The IS NOT NULL test limits the update to rows that actually have a
                        ' photo.
                        Dim sqlSTM As String = "UPDATE tblPeople SET imgPicFrom = NULL WHERE " &
                                        "tblPeople.imgPicFrom IS NOT NULL AND txtPeople_Initial_LastName = @cboFrom"

                        dbCommand.CommandText = sqlSTM
                        dbCommand.Parameters.AddWithValue("@cboFrom", cboCBadgeNomenclature.Text)
                        Try
                            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
                                AppHelpers.GetLogbookConnection().Open()
                            End If
                            ' A failed update is ignored, and the photo box is still cleared
                            ' below.
                            dbCommand.ExecuteNonQuery()
                        Catch
                            ' continuamos, la imagen no es crucial
                        Finally
                            AppHelpers.GetLogbookConnection().Close()
                        End Try
                        PhotoBox.Image = Nothing
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub PersonEditorForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Any failure saving the window position is swallowed so it can never block closing.
            My.Settings.PeopleLocation = Me.Location
            My.Settings.Save()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Creates the command objects by type name through HostAssembly. Buscador_Controls, DoWork and
    ''' GetPic all use these objects, so this must run before Shown. Only cmdPeopleUpdate gets its
    ''' connection here; the other commands set theirs when they run.
    ''' </summary>
    Private Sub frmPeople_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Location = My.Settings.PeopleLocation
        daList = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlDataAdapter")
        cmdPeoples = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
        cmdPicture = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
        daPeoples = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlDataAdapter")
        cmdPeopleUpdate = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
        commandBuilder = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommandBuilder")
        daList.SelectCommand = cmdPeoples
        daPeoples.SelectCommand = cmdPeoples
        commandBuilder.DataAdapter = daPeoples
        cmdPeopleUpdate.Connection = AppHelpers.GetLogbookConnection()
    End Sub

    Private Sub People_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Loads the row for the combo's current text first, which also clears _dirty, and then
        ' starts the background list load.
        Buscador_Controls()
        PopulatecboFrom()
    End Sub

    Private Sub EditButton_Click(sender As Object, e As EventArgs) Handles EditButton.Click
        EnableControls()
        ' The name is split only when no row filled NameBox. For example, "J Smith" has a space as
        ' its second character, so txtFam2 gets "J" and NameBox gets "Smith". "Anna Smith" splits
        ' at the first space into "Anna" and "Smith", and "Smith" goes wholly into NameBox.
        If Me.NameBox.Text.Length = 0 Then

            If PersonCombo.Text.Substring(1, 1) = " " Then

                Me.txtFam2.Text = PersonCombo.Text.Substring(0, 1)
                Me.NameBox.Text = PersonCombo.Text.Substring(2, PersonCombo.Text.Length - 2)

            ElseIf PersonCombo.Text.Trim().Contains(" ") Then

                Me.txtFam2.Text = PersonCombo.Text.Substring(0, PersonCombo.Text.IndexOf(" "))
                Me.NameBox.Text = PersonCombo.Text.Substring(PersonCombo.Text.IndexOf(" ") + 1)

            Else

                Me.NameBox.Text = PersonCombo.Text

            End If

        End If

    End Sub


#Region "Screen Controls"

    ''' <summary>
    ''' Switches to edit mode. The editable boxes and Save/Cancel are enabled, browsing controls are
    ''' disabled, and the link labels are hidden. The name is copied into cboCBadgeNomenclature
    ''' before that box takes the combo's place, so the name can be typed freely.
    ''' </summary>
    Private Sub EnableControls()
        AppHelpers.SetControlsEnabled(True, txtFam2, NameBox, CodeBox, AgeBox, BirthplaceBox, ZipCodeBox, cboGrade, AddressBox, AddressExtraBox, CityBox, PostcodeBox, CountryBox, NotesBox, HiddenBox1, HiddenBox2, HiddenBox3, HiddenBox4, txtNotes, SaveButton, CancelButton)
        AppHelpers.SetControlsEnabled(False, PersonCombo, EditButton, ShowDialogButton, CloseButton)
        AppHelpers.SetControlsVisible(False, HomepageLink, ContactLink, SupportLink, lnkJug2)
        cboCBadgeNomenclature.Text = PersonCombo.Text

        ' select box and manual entry swapping
        PersonCombo.Visible = False
        cboCBadgeNomenclature.Visible = True
    End Sub

    ''' <summary>
    ''' Leaves edit mode. If the edited name differs from the combo's text, the list is reloaded in
    ''' the background and the combo shows the new name. RunWorkerCompleted may later override that
    ''' text with a non-empty PersonKey.
    ''' </summary>
    Private Sub DisableControls()
        AppHelpers.SetControlsEnabled(False, txtFam2, NameBox, CodeBox, AgeBox, BirthplaceBox, ZipCodeBox, cboGrade, AddressBox, AddressExtraBox, CityBox, PostcodeBox, CountryBox, NotesBox, HiddenBox1, HiddenBox2, HiddenBox3, HiddenBox4, txtNotes, SaveButton, CancelButton)
        AppHelpers.SetControlsEnabled(True, PersonCombo, EditButton, ShowDialogButton, CloseButton)
        AppHelpers.SetControlsVisible(True, HomepageLink, ContactLink, SupportLink, lnkJug2)

        If cboCBadgeNomenclature.Text <> PersonCombo.Text Then
            PopulatecboFrom()
            PersonCombo.Text = cboCBadgeNomenclature.Text
        End If

        ' select box and manual entry swapping
        cboCBadgeNomenclature.Visible = False
        PersonCombo.Visible = True
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        ' Order matters. Save_Controls reads the old name from PersonCombo.Text for its WHERE
        ' clause, and DisableControls may then replace that text with the new name.
        Save_Controls()
        DisableControls()
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        ' Reloads the stored row over the edits before leaving edit mode. If no row matches,
        ' cboCBadgeNomenclature is left empty, so DisableControls reloads the list and blanks the
        ' combo.
        Buscador_Controls()
        DisableControls()
    End Sub

    Private Sub ShowDialogButton_Click(sender As Object, e As EventArgs) Handles ShowDialogButton.Click
        ' Opens at most one DetailForm. Its From and To values both use "=" on the current name,
        ' and it runs its search at once.
        If Not My.Forms.MainForm.IsFormOpen("DetailForm") Then
            Dim frm As New DetailForm()
            frm.TableBox.Text = "tblPeople"
            frm.FieldBox.Text = "txtPeople_Initial_LastName"
            frm.FromOperatorBox.Text = "="
            frm.ToOperatorBox.Text = "="
            frm.FromValueBox.Text = PersonCombo.Text
            frm.ToValueBox.Text = PersonCombo.Text
            frm.CaptionBox.Text = "People"
            Application.DoEvents()
            frm.Show()
            frm.SearchButton.PerformClick()
        End If
    End Sub

    Private Sub PersonCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PersonCombo.SelectedIndexChanged
        If Not _dirty Then
            ' The selection is also stored in AppHelpers.PersonKey, which GetPic and the
            ' photo-clearing update use as their key.
            AppHelpers.PersonKey = PersonCombo.Text
            EditButton.Enabled = True
            Buscador_Controls()
        End If
    End Sub

    ''' <summary>
    ''' Empties every box, then fills them from the row whose txtPeople_Initial_LastName equals the
    ''' combo text. If several rows match, the last one read wins. Columns 14 to 17 feed both a
    ''' hidden edit box and a link label, and Save_Controls copies the hidden boxes back into the
    ''' labels.
    ''' </summary>
    Private Sub Buscador_Controls()
        Dim str As String = PersonCombo.Text
        Dim dr As Object

        ' cmdPeoples is reused by DoWork and by each call here, so its parameters are cleared to
        ' leave exactly one @cboFrom.
        cmdPeoples.Parameters.Clear()
        cmdPeoples.CommandText = "SELECT txtPeople_Initial_LastName, txtPeople_LastName, txtPeople_MiddleName, txtPeople_FirstName, " &
                                 "txtPeople_Unique, txtPeople_Unit, txtPeople_CP, txtPeople_Grade, txtPeople_Nation1, txtPeople_Nation2, " &
                                 "txtPeople_Prefix1, txtPeople_Prefix2, txtPeople_Rank1, txtPeople_Rank2, txtPeople_Ref1, txtPeople_Ref2, " &
                                 "txtPeople_Ref3, txtPeople_Ref4, txtPeople_Notes FROM tblPeople WHERE txtPeople_Initial_LastName = @cboFrom"
        cmdPeoples.Parameters.AddWithValue("@cboFrom", str)

        cboCBadgeNomenclature.Text = String.Empty
        txtFam2.Text = String.Empty
        NameBox.Text = String.Empty
        CodeBox.Text = String.Empty
        AgeBox.Text = String.Empty
        BirthplaceBox.Text = String.Empty
        ZipCodeBox.Text = String.Empty
        cboGrade.Text = String.Empty
        AddressBox.Text = String.Empty
        AddressExtraBox.Text = String.Empty
        CityBox.Text = String.Empty
        PostcodeBox.Text = String.Empty
        CountryBox.Text = String.Empty
        NotesBox.Text = String.Empty
        HiddenBox1.Text = String.Empty
        HiddenBox2.Text = String.Empty
        HomepageLink.Text = String.Empty
        ContactLink.Text = String.Empty
        HiddenBox3.Text = String.Empty
        HiddenBox4.Text = String.Empty
        SupportLink.Text = String.Empty
        lnkJug2.Text = String.Empty
        txtNotes.Rtf = String.Empty
        ' Reset before the read, so fpic is True only if a row is read through to its last column.
        fpic = False

        Try

            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
                AppHelpers.GetLogbookConnection().Open()
            End If
            dr = cmdPeoples.ExecuteReader()

            While dr.Read()
                PersonCombo.Text = dr(0)
                cboCBadgeNomenclature.Text = dr(0)
                Me.txtFam2.Text = dr(1)
                NameBox.Text = dr(2)
                Me.CodeBox.Text = dr(3)
                AgeBox.Text = dr(4)
                ' Appending String.Empty turns a DBNull value into "". In the other columns a NULL
                ' fails the String assignment, and the empty Catch ends the read, leaving later
                ' boxes blank and fpic False.
                BirthplaceBox.Text = dr(5) & String.Empty
                ZipCodeBox.Text = dr(6) & String.Empty
                cboGrade.Text = dr(7) & String.Empty
                AddressBox.Text = dr(8)
                AddressExtraBox.Text = dr(9)
                CityBox.Text = dr(10)
                PostcodeBox.Text = dr(11)
                CountryBox.Text = dr(12)
                NotesBox.Text = dr(13)
                HiddenBox1.Text = dr(14)
                HiddenBox2.Text = dr(15)
                HomepageLink.Text = dr(14)
                ContactLink.Text = dr(15)
                HiddenBox3.Text = dr(16)
                HiddenBox4.Text = dr(17)
                SupportLink.Text = dr(16)
                lnkJug2.Text = dr(17)
                txtNotes.Rtf = dr(18)
                fpic = True
            End While
        Catch
        Finally
            AppHelpers.GetLogbookConnection().Close()
            ' GetPic runs in Finally, so the photo is refreshed even when the field read fails. It
            ' looks up AppHelpers.PersonKey, not the combo text.
            GetPic()
            ' Cleared in Finally, so selection changes are handled even after a failed load.
            _dirty = False
        End Try
    End Sub

    Private Sub Save_Controls()
        ' Captures the name as it was loaded, before any edit, to use as the @Person key of the
        ' UPDATE.
        Dim str As String = PersonCombo.Text

        cmdPeopleUpdate.Parameters.Clear()
        ' A loaded row is updated in place; otherwise a new row is inserted. Both statements take
        ' the same parameter set.
        If fpic Then
            cmdPeopleUpdate.CommandText = "UPDATE tblPeople SET txtPeople_Initial_LastName = @Inscription, txtPeople_LastName = @cboFrom, " &
                                          "txtPeople_MiddleName = @MiddleName, txtPeople_FirstName = @FirstName, txtPeople_Unique = @Unique, " &
                                          "txtPeople_Unit = @Unit, txtPeople_CP = @CP, txtPeople_Grade = @Grade, txtPeople_Nation1 = @Nation1, " &
                                          "txtPeople_Nation2 = @Nation2, txtPeople_Prefix1 = @Prefix1, txtPeople_Prefix2 = @Prefix2, " &
                                          "txtPeople_Rank1 = @Rank1, txtPeople_Rank2 = @Rank2, txtPeople_Ref1 = @Ref1, txtPeople_Ref2 = @Ref2, " &
                                          "txtPeople_Ref3 = @Ref3, txtPeople_Ref4 = @Ref4, txtPeople_Notes = @Notes " &
                                          "WHERE txtPeople_Initial_LastName = @Person"
        Else
            cmdPeopleUpdate.CommandText = "INSERT INTO tblPeople (txtPeople_Initial_LastName, txtPeople_LastName, txtPeople_MiddleName, " &
                                          "txtPeople_FirstName, txtPeople_Unique, txtPeople_Unit, txtPeople_CP, txtPeople_Grade, txtPeople_Nation1, " &
                                          "txtPeople_Nation2, txtPeople_Prefix1, txtPeople_Prefix2, txtPeople_Rank1, txtPeople_Rank2, " &
                                          "txtPeople_Ref1, txtPeople_Ref2, txtPeople_Ref3, txtPeople_Ref4, txtPeople_Notes) VALUES " &
                                          "(@Inscription, @cboFrom, @MiddleName, @FirstName, @Unique, @Unit, @CP, @Grade, @Nation1, @Nation2, " &
                                          "@Prefix1, @Prefix2, @Rank1, @Rank2, @Ref1, @Ref2, @Ref3, @Ref4, @Notes)"
        End If
        ' Each parameter mirrors Buscador_Controls' column order, so a box saves to the column it
        ' was loaded from. @cboFrom fills txtPeople_LastName from txtFam2, and @Inscription sets
        ' the new txtPeople_Initial_LastName.
        cmdPeopleUpdate.Parameters.AddWithValue("@cboFrom", txtFam2.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@MiddleName", NameBox.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@FirstName", CodeBox.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Unique", AgeBox.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Nation1", AddressBox.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Nation2", AddressExtraBox.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Prefix1", CityBox.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Prefix2", PostcodeBox.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Rank1", CountryBox.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Rank2", NotesBox.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Ref1", HiddenBox1.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Ref2", HiddenBox2.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Ref3", HiddenBox3.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Ref4", HiddenBox4.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Notes", txtNotes.Rtf)
        cmdPeopleUpdate.Parameters.AddWithValue("@Person", str)
        cmdPeopleUpdate.Parameters.AddWithValue("@Unit", BirthplaceBox.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@CP", ZipCodeBox.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Grade", cboGrade.Text)
        cmdPeopleUpdate.Parameters.AddWithValue("@Inscription", cboCBadgeNomenclature.Text)

        Try
            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
                AppHelpers.GetLogbookConnection().Open()
            End If
            ' A failed write is swallowed. The link labels are still refreshed and the photo step
            ' still runs.
            cmdPeopleUpdate.ExecuteNonQuery()
        Catch
        Finally
            AppHelpers.GetLogbookConnection().Close()
        End Try

        HomepageLink.Text = HiddenBox1.Text
        ContactLink.Text = HiddenBox2.Text
        SupportLink.Text = HiddenBox3.Text
        lnkJug2.Text = HiddenBox4.Text

        ' Runs only when PhotoBox_Click has left a temp JPEG to store.
        If _picName <> String.Empty Then
            Try
                Using fs As New FileStream(_picName, FileMode.Open, FileAccess.Read, FileShare.Read)
                    Using sr As New StreamReader(fs)
                        ' VB array bounds are inclusive, so a 5000-byte file gives picBytes(4999),
                        ' which has 5000 elements.
                        Dim picBytes(CInt(fs.Length - 1)) As Byte
                        fs.Read(picBytes, 0, CInt(fs.Length))
                        ' Clearing the old photo uses the row keyed by AppHelpers.PersonKey. The
                        ' new bytes are then written to the row keyed by
                        ' cboCBadgeNomenclature.Text, the name just saved.
                        Dim sqlSTM As String = "UPDATE tblPeople SET imgPicFrom = NULL WHERE txtPeople_Initial_LastName = @cboFrom"
                        Dim picCommand As Object = AppHelpers.HostAssembly.CreateInstance("System.Data.SqlClient.SqlCommand")
                        picCommand.Connection = AppHelpers.GetLogbookConnection()
                        picCommand.CommandText = sqlSTM
                        picCommand.Parameters.Clear()
                        picCommand.Parameters.AddWithValue("@cboFrom", AppHelpers.PersonKey)
                        If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
                            AppHelpers.GetLogbookConnection().Open()
                        End If
                        picCommand.ExecuteNonQuery()
                        ' The connection is closed between the clear and the write, matching the
                        ' open-if-closed pattern used everywhere else.
                        AppHelpers.GetLogbookConnection().Close()

                        picCommand.CommandText = "UPDATE tblPeople SET imgPicFrom = @imgPicFrom WHERE txtPeople_Initial_LastName = @cboFrom"
                        picCommand.Parameters.Clear()
                        picCommand.Parameters.AddWithValue("@imgPicFrom", picBytes)
                        picCommand.Parameters.AddWithValue("@cboFrom", cboCBadgeNomenclature.Text)
                        If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
                            AppHelpers.GetLogbookConnection().Open()
                        End If
                        picCommand.ExecuteNonQuery()
                        AppHelpers.GetLogbookConnection().Close()
                        picCommand.Parameters.Clear()
                    End Using
                End Using
            Catch
            End Try
            ' The temp file is deleted even if the database write failed. _picName is reset only
            ' after a successful delete, so a file that could not be deleted is read again on the
            ' next save.
            Try
                File.Delete(_picName)
                _picName = String.Empty
            Catch
            End Try
        End If
        ' Reloads the photo from the database with AppHelpers.PersonKey, so the box shows what is
        ' stored rather than the picked file.
        GetPic()
    End Sub

    ''' <summary>
    ''' Reads imgPicFrom for AppHelpers.PersonKey. No row, a NULL value or any read error leaves img
    ''' as Nothing, which clears PhotoBox.
    ''' </summary>
    Private Sub GetPic()
        Dim img As Image = Nothing
        cmdPicture.CommandText = "SELECT imgPicFrom FROM tblPeople WHERE txtPeople_Initial_LastName=@cboFRom"
        cmdPicture.Connection = AppHelpers.GetLogbookConnection()

        Try

            If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
                AppHelpers.GetLogbookConnection().Open()
            End If
            cmdPicture.Parameters.Clear()
            cmdPicture.Parameters.AddWithValue("@cboFRom", AppHelpers.PersonKey)
            Dim datos As Object = cmdPicture.ExecuteReader()
            If datos.Read() Then
                Dim picByte As Object = datos("imgPicFrom")
                If picByte IsNot DBNull.Value Then
                    Using ms As New MemoryStream(DirectCast(picByte, Byte()))
                        Using picture As Image = Image.FromStream(ms)
                            ' Image.FromStream needs its stream to stay open for the life of the
                            ' image, so the picture is copied into a new Bitmap that lets the
                            ' MemoryStream be disposed.
                            img = New Bitmap(picture)
                        End Using
                    End Using
                End If
            End If
        Catch
        Finally
            AppHelpers.GetLogbookConnection().Close()
        End Try
        Try
            PhotoBox.Image = img
        Catch ex As Exception
            MessageBox.Show(String.Format("Unable to show the picture: {0}", ex.Message))
        End Try
    End Sub

#End Region

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub HomepageLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles HomepageLink.LinkClicked, ContactLink.LinkClicked

        Try
            Dim ProcessChild As New Process()
            ' UseShellExecute lets the shell resolve a URL or mailto string to its registered
            ' handler instead of treating it as an executable path.
            ProcessChild.StartInfo.UseShellExecute = True
            ProcessChild.StartInfo.FileName = "HTTP://" & Trim(sender.Text)
            ProcessChild.Start()
        Catch exp As Exception
            MessageBox.Show(exp.Message.ToString, String.Empty, MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by SupportLink and lnkJug2. The trimmed label text is opened as a "MAILTO:" address,
    ''' so the default mail client handles it.
    ''' </summary>
    Private Sub SupportLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SupportLink.LinkClicked, lnkJug2.LinkClicked

        Try
            Dim ProcessChild As New Process()
            ProcessChild.StartInfo.UseShellExecute = True
            ProcessChild.StartInfo.FileName = "MAILTO:" & Trim(sender.Text) & " "
            ProcessChild.Start()
        Catch exp As Exception
            MessageBox.Show(exp.Message.ToString, String.Empty, MessageBoxButtons.OK)
        End Try
    End Sub

End Class
