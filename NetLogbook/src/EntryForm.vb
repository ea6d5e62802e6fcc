''' <summary>
''' Dialog that adds one simulator row, or copies the fields of an existing simulator under a new
''' type code. The database objects are created on load and used late-bound. TimeEntryForm's
''' aircraft button opens it by this name (the file keeps its first name).
''' </summary>
Public NotInheritable Class ProfileForm

    Private aConnection As Object
    Private aAdapter As Object
    Private aCommandBuilder As Object

    ''' <summary>
    ''' The type code box, under the name TimeEntryForm fills it by before showing this dialog.
    ''' </summary>
    Friend ReadOnly Property ProfileNameTextBox As TextBox
        Get
            Return txtModel
        End Get
    End Property

    ''' <summary>
    ''' Builds one new row in table 0 from the form and saves it through aAdapter.Update. On success
    ''' it records the type code in AppHelpers.SelectedAircraft and closes with OK. On any failure
    ''' it reloads the dataset and keeps the dialog open so the user can correct the entry.
    ''' </summary>
    Private Sub dbOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dbOK.Click

        ' Writes the normalised code back into the box so the user sees the stored form, e.g. "
        ' c172 " becomes "C172".
        txtModel.Text = txtModel.Text.Trim.ToUpper
        ' Table 0 is the table that EntryForm_Load filled, so the new row takes that table's
        ' columns.
        Dim row As DataRow = DsPilotData.Tables(0).NewRow()

        Dim _AircraftType As String = txtModel.Text.Trim.ToUpper
        row("AircraftType") = _AircraftType
        row("AircraftDescription") = txtMake.Text.Trim
        row("AircraftHours") = nudSEHours.Value
        row("Category") = cmbCategory.SelectedItem
        row("Complex") = ckbComplex.Checked

        ' The row sits in the dataset before Update runs, so a failed Update leaves it pending
        ' until the Catch block clears it.
        DsPilotData.Tables(0).Rows.Add(row)

        Try
            ' AppHelpers.SelectedAircraft changes only after Update returns without throwing.
            aAdapter.Update(DsPilotData)
            AppHelpers.SelectedAircraft = _AircraftType
        Catch ex As Exception
            'Duplicate record error, clear the dataset to allow correct behavior of the parent form.
            DsPilotData.Clear()
            ' Refilling after Clear drops the unsaved row, so a second press of OK does not send
            ' it again alongside the corrected one.
            aAdapter.Fill(DsPilotData)
            ' The leading characters of the exception message choose between the duplicate-record
            ' notice and the generic error box.
            Select Case Strings.Left(ex.Message, 57)
                Case "The changes you requested to the table were not successful"
                    MessageBox.Show("Aircraft deemed unique has already been recorded in the database." + vbCr + vbCr + _
                            "To enter a simulator that may share the data of an existing simulator," + vbCr + _
                            "append the type code of the existing simulator (without *) in the Sim. Make" + vbCr + _
                            "and Model fields after the description.  See examples in the documentation." + _
                            vbCr + vbCr + "This is manually entered data," + vbCr + "to prevent incorrect across the board updates.", _
                            _AircraftType + " Entry Exists", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Exit Sub leaves DialogResult unset, so the dialog stays open with the type
                    ' code selected for retyping.
                    txtModel.SelectAll()
                    txtModel.Focus()
                    Exit Sub
                Case Else
                    MessageBox.Show(ex.Message, _AircraftType + " Not Saved", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
            End Select
        End Try
        ' Reached only when Update succeeded.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dbCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles both text boxes. The add/edit button needs only a type code, while OK needs both a
    ''' code and a make, e.g. code "C172" with an empty make enables the button but not OK.
    ''' </summary>
    Private Sub txtModel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtModel.TextChanged, txtMake.TextChanged

        If txtModel.Text.Length > 0 Then
            btnAddEditAircraft.Enabled = True
            dbOK.Enabled = txtMake.Text.Length > 0
        Else
            btnAddEditAircraft.Enabled = False
            dbOK.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Creates the three objects by name through AppHelpers.HostAssembly and wires the adapter to
    ''' the connection. It then loads only simulators whose AircraftType begins with an asterisk,
    ''' with BINARY making the match case-sensitive. The three objects stay Nothing until this runs,
    ''' and both click handlers depend on them.
    ''' </summary>
    Private Sub EntryForm_Load(ByVal sender As System.Object, ByVal se As System.EventArgs) Handles MyBase.Load

        aConnection = AppHelpers.HostAssembly.CreateInstance("ADODB.Connection")
        aAdapter = AppHelpers.HostAssembly.CreateInstance("ADODB.Recordset")
        aCommandBuilder = AppHelpers.HostAssembly.CreateInstance("ADODB.Command")

        aAdapter.ActiveConnection = aConnection
        aAdapter.Connection.ConnectionString = AppHelpers.GetLogbookConnection()
        aAdapter.SelectCommand.CommandText = "SELECT * FROM Simulators WHERE BINARY AircraftType LIKE '*" + "%'"
        aCommandBuilder.DataAdapter = aAdapter

        ' This fill produces table 0, which dbOK_Click adds to.
        aAdapter.Fill(DsPilotData)

        ' With no category shown, the first list item is selected, so SelectedItem has a value
        ' when OK is pressed.
        If cmbCategory.Text = String.Empty Then
            cmbCategory.SelectedIndex = 0
        End If

        ' CurrentModel is used only when the box is empty, so a code set through
        ' ProfileNameTextBox before showing the dialog takes precedence.
        If txtModel.Text = String.Empty Then
            txtModel.Text = SettingsAccess.Settings.CurrentModel
        End If

        txtModel.Focus()
        ' The queued END key moves the caret after the text instead of leaving it selected.
        SendKeys.Send("{END}")
    End Sub

    ''' <summary>
    ''' Asks ComboLookupDialog for an existing code and loads that simulator's row. It copies the
    ''' fields into the controls and into locals, then, after a Yes, saves a new row under the typed
    ''' code carrying those copied values.
    ''' </summary>
    Private Sub btnSimulator_Click(ByVal sender As System.Object, ByVal se As System.EventArgs) Handles btnAddEditAircraft.Click
        Dim dbRow As DataRow
        Dim tblVar As String = String.Empty
        Dim VF As New ComboLookupDialog
        Dim _AircraftType As String
        Dim SFX As String = String.Empty
        Dim TC As String
        Dim TN As String
        Dim SESL As String
        Dim MKR As Integer
        Dim MESL As String
        Dim CMX As String
        Dim HPG As String
        Dim ECL As String
        Dim TAA As String
        Dim [END] As String
        Dim AUT As String
        Dim TRG As String
        Dim RNG As String


        txtModel.Text = txtModel.Text.Trim.ToUpper
        Dim sModel As String = txtModel.Text
        ' tblVar takes SFX only when the lookup is not cancelled, so a cancel leaves it empty and
        ' nothing further runs.
        If VF.ShowLookup(SFX, sModel) <> System.Windows.Forms.DialogResult.Cancel Then
            tblVar = SFX
        End If

        ' A blank or whitespace-only result skips all loading and saving.
        If tblVar.Trim.Length <> 0 Then

            'Pull the data from the store.
            aAdapter.SelectCommand.CommandText = "SELECT * FROM Simulators WHERE AircraftType = '" + tblVar.Replace("'", "''") + "'"
            ' Clear empties every table in the dataset before the chosen code's schema and rows
            ' load into the "Simulator" table.
            DsPilotData.Clear()
            ' Loading the schema first gives "Simulator" its source columns even when no row
            ' matches, so the row count below can be read safely.
            aAdapter.FillSchema(DsPilotData, SchemaType.Source, "Simulator")
            'Execute the query and save the table in the local dataset.
            aAdapter.Fill(DsPilotData, "Simulator")

            ' When no Simulators row has this code, the message below reports it as a standard
            ' aircraft type code.
            If DsPilotData.Tables("Simulator").Rows.Count > 0 Then
                ' Appending String.Empty turns a DBNull column into "", so CStr does not throw on
                ' null fields.
                txtMake.Text = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("AircraftMake") & String.Empty))
                TC = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("TypeCode") & String.Empty))
                TN = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("TypeName") & String.Empty))
                SESL = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("SESingle") & String.Empty))
                cmbCategory.Text = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("Category") & String.Empty))
                ' Val reads the leading number, so "3A" gives 3 and an empty or null value gives
                ' 0.
                MKR = CInt(Val(DsPilotData.Tables("Simulator").Rows(0)("AircraftCategoryCode") & String.Empty))
                ' Only "True", in any case, sets the box, so a null Complex column leaves it
                ' clear.
                ckbComplex.Checked = String.Equals(Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("Complex") & String.Empty)), "True", StringComparison.OrdinalIgnoreCase)
                ' nudSEHours accepts 1 to 12, so a stored value outside that range is held to the
                ' nearest bound, including 0 from a null.
                nudSEHours.Value = Math.Max(nudSEHours.Minimum, Math.Min(nudSEHours.Maximum, CDec(Val(DsPilotData.Tables("Simulator").Rows(0)("AircraftHours") & String.Empty))))
                ' These locals keep the remaining columns as text and copy them unchanged into the
                ' new row.
                MESL = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("AircraftMultiEngine") & String.Empty))
                CMX = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("CMLCommercial") & String.Empty))
                HPG = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("HighPerformance") & String.Empty))
                ECL = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("ELTCapable") & String.Empty))
                TAA = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("TAA") & String.Empty))
                [END] = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("Endorsement") & String.Empty))
                AUT = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("Autopilot") & String.Empty))
                TRG = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("TurboDefinition") & String.Empty))
                RNG = Trim(CStr(DsPilotData.Tables("Simulator").Rows(0)("SerialRange") & String.Empty))
                ' Answering No leaves the copied values in the form with the dialog still open.
                If MessageBox.Show("Delete record and replace?", "Replace Aircraft Type", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    'Replace the data into the dataset.
                    Try
                        ' The new row goes into table 0 and carries the typed type code with the
                        ' looked-up simulator's fields.
                        dbRow = DsPilotData.Tables(0).NewRow()

                        _AircraftType = txtModel.Text.Trim.ToUpper
                        dbRow("AircraftType") = _AircraftType
                        ' txtMake was just set from AircraftMake, so the copy's description is the
                        ' looked-up make.
                        dbRow("AircraftDescription") = txtMake.Text
                        dbRow("TypeCode") = TC
                        dbRow("TypeName") = TN
                        dbRow("SESingle") = SESL
                        dbRow("Category") = cmbCategory.Text
                        dbRow("AircraftCategoryCode") = MKR
                        dbRow("Complex") = ckbComplex.Checked
                        dbRow("AircraftHours") = nudSEHours.Value
                        dbRow("AircraftMultiEngine") = MESL
                        dbRow("CMLCommercial") = CMX
                        dbRow("HighPerformance") = HPG
                        dbRow("ELTCapable") = ECL
                        dbRow("TAA") = TAA
                        dbRow("Endorsement") = [END]
                        dbRow("Autopilot") = AUT
                        dbRow("TurboDefinition") = TRG
                        dbRow("SerialRange") = RNG
                        dbRow("Status") = String.Empty
                        DsPilotData.Tables(0).Rows.Add(dbRow)
                        ' Only a successful Update reaches the selection and the OK close below.
                        aAdapter.Update(DsPilotData)

                        AppHelpers.SelectedAircraft = _AircraftType

                        Me.DialogResult = DialogResult.OK
                        Me.Close()
                    Catch ex As Exception
                        'Duplicate record error, clear the dataset to allow correct behavior of the parent form.
                        DsPilotData.Clear()
                        ' Reloads as in dbOK_Click, dropping the unsaved row.
                        aAdapter.Fill(DsPilotData)
                        Select Case Strings.Left(ex.Message, 57)
                            Case "The changes you requested to the table were not successful"
                                MessageBox.Show("Aircraft deemed unique has already been recorded in the database." + vbCr + vbCr + _
                                        "To enter a simulator that may share the data of an existing simulator," + vbCr + _
                                        "append the type code of the existing simulator (without *) in the Sim. Make" + vbCr + _
                                        "and Model fields after the description.  See examples in the documentation." + _
                                        vbCr + vbCr + "This is manually entered data," + vbCr + "to prevent incorrect across the board updates.", _
                                        txtModel.Text + " Entry Exists", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                txtModel.SelectAll()
                                txtModel.Focus()
                                Exit Sub
                            Case Else
                                ' No statements follow the Try block, so this branch also leaves
                                ' the dialog open.
                                MessageBox.Show(ex.Message, txtModel.Text + " Not Saved", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Select
                    End Try
                End If
            Else
                'Alert the user that this edit cannot be completed automatically.
                MessageBox.Show("Code " + tblVar + " is a standard aircraft type code." + vbCr + vbCr + _
                                "Use the Suffix utility to add definition", "Recording Error", MessageBoxButtons.OK, _
                                MessageBoxIcon.Warning)
            End If
        End If

    End Sub

End Class
