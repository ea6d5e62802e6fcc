Public NotInheritable Class AirfieldEditor
    Inherits Form

    ''' <summary>
    ''' These fields are typed Object, so every call on them is late-bound and resolved only at run
    ''' time.
    ''' </summary>
    Private commandObject As Object
    Private builderObject As Object
    Private connectionObject As Object
    Private adapterObject As Object
    Private WithEvents backgroundWorker1 As New System.ComponentModel.BackgroundWorker()


    Public Sub New()
        InitializeComponent()
    End Sub


    Private Sub BtnNextEventHandler(sender As Object, e As EventArgs) Handles NextButton.Click
        ' Tables(0) and Tables("Airports") are the same table, so all handlers share one binding
        ' position.
        Dim bm As BindingManagerBase = Me.BindingContext(Me.AirfieldData.Tables(0))
        If (bm.Position = bm.Count - 1) Then
            Beep()
        Else
            bm.Position += 1
            BindAirfieldsControls()
        End If
        bm = Nothing
    End Sub


    Private Sub BtnBackEventHandler(sender As Object, e As EventArgs) Handles PreviousButton.Click
        Dim bm As BindingManagerBase = Me.BindingContext(Me.AirfieldData.Tables(0))
        If bm.Position = 0 Then
            Beep()
        Else
            bm.Position -= 1
            BindAirfieldsControls()
        End If
        bm = Nothing
    End Sub


    Private Sub BtnEndEventHandler(sender As Object, e As EventArgs) Handles LastButton.Click
        Dim bm As BindingManagerBase = Me.BindingContext(Me.AirfieldData.Tables(0))
        bm.Position = bm.Count - 1
        BindAirfieldsControls()
    End Sub


    Private Sub BtnFirstEventHandler(sender As Object, e As EventArgs) Handles FirstButton.Click
        Me.BindingContext(Me.AirfieldData.Tables(0)).Position = 0
        BindAirfieldsControls()
    End Sub


    Private Sub BtnOK_Click(sender As Object, e As System.EventArgs) Handles OkButton.Click
        AppHelpers.PickedAirfield = NameTextBox.Text
        Me.Close()
    End Sub


    Private Sub BtnRefreshEventHandler(sender As Object, e As EventArgs) Handles RefreshButton.Click
        BindAirfieldsControls()
        DisableEdits()
    End Sub


    Private Sub BtnSearchEventHandler(sender As Object, e As EventArgs) Handles GoToButton.Click
        ' Suche den Eintag in der Datenbank
        Dim n As Long = Val(InputBox("Which airfield are you searching for ? " & vbCrLf & "Write the complete or beginning part of ICAO Code.", "Search", String.Empty))
        If n >= 1 Then
            ' Val reads only a leading number in the reply. Input is 1-based, so "12" selects
            ' position 11. Any reply without a leading number gives 0, and nothing happens.
            Me.BindingContext(Me.AirfieldData.Tables(0)).Position = CInt(n - 1)
            BindAirfieldsControls()
        End If
    End Sub


    Private Sub BtnNewEntryEventHandler(sender As Object, e As EventArgs) Handles AddButton.Click
        ' Erstellt einen neuen Eintrag
        Dim new_row As DataRow
        ' Sorting by Other makes the last filled row the one with the highest key in text order,
        ' which the numbering below depends on.
        Dim sql As String = "SELECT * FROM Airports ORDER BY Other"

        ' Neuen Datensatz anlegen
        adapterObject.SelectCommand.CommandText = sql
        AirfieldData.Clear()
        adapterObject.FillSchema(AirfieldData, SchemaType.Source, "Airports")
        adapterObject.Fill(AirfieldData, "Airports")

        Dim nextNumber As Integer
        ' An empty table starts the numbering at 1, which gives "NEW0001".
        If AirfieldData.Tables("Airports").Rows.Count = 0 Then
            nextNumber = 1
        Else
            Dim lastKey As String = CStr(AirfieldData.Tables("Airports").Rows(AirfieldData.Tables("Airports").Rows.Count - 1)("Other"))
            ' The key is assumed to be three letters followed by a number: "NEW0007" gives
            ' Val("0007") = 7, so nextNumber is 8. A key shorter than three characters makes
            ' Substring throw, and a non-numeric tail gives 0, so nextNumber becomes 1.
            nextNumber = CInt(Val(lastKey.Substring(3, lastKey.Length - 3)) + 1)
        End If

        ' The command text is reset to the unsorted query, so this fill and every later fill
        ' through adapterObject use it.
        sql = "SELECT * FROM Airports"
        adapterObject.SelectCommand.CommandText = sql
        AirfieldData.Clear()
        adapterObject.Fill(AirfieldData, "Airports")

        ' Datensatz anlegen und an die letzte Stelle der Datenbank packen
        new_row = AirfieldData.Tables("Airports").NewRow
        new_row("AirfieldName") = String.Empty
        new_row("SecondName") = String.Empty
        new_row("Name") = String.Empty
        new_row("End of RM") = String.Empty
        new_row("Location") = String.Empty
        new_row("LatD") = 0
        new_row("LonD") = 0

        ' Padding to four digits keeps text order equal to numeric order up to 9999. For example,
        ' 8 becomes "NEW0008".
        AppHelpers.PickedAirfieldKey = "NEW" & Format(nextNumber, "0000")
        new_row("Other") = AppHelpers.PickedAirfieldKey

        AirfieldData.Tables("Airports").Rows.Add(new_row)

        adapterObject.Update(AirfieldData, "Airports")

        ' Neu Einlesen
        AirfieldData.Clear()
        adapterObject.Fill(AirfieldData, "Airports")

        ' Und Ansehen, wo man ist ....
        Dim pox As Int32 = 0
        ' This loop relies on the refill returning the row just inserted. If no row has this key,
        ' the index runs past the last row.
        While (AppHelpers.PickedAirfieldKey <> AirfieldData.Tables("Airports").Rows(pox)("Other"))
            pox += 1
        End While
        Me.BindingContext(Me.AirfieldData.Tables("Airports")).Position = pox

        BindAirfieldsControls()
        EnableEdits()
        DeleteButton.Enabled = True
    End Sub


    Private Sub BtnDeleteEventHandler(sender As Object, e As EventArgs) Handles DeleteButton.Click
        ' Einen Eintrag löschen
        Dim ans As DialogResult = MessageBox.Show("Do you really want to delete this entry ?", "Delete current entry ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If ans = DialogResult.Yes Then
            CurrentRow.Delete()
            adapterObject.Update(AirfieldData.Tables("Airports"))
            BindAirfieldsControls()
            DisableEdits()
        End If

    End Sub


    Public Function CurrentRow() As DataRow
        ' Current is a DataRowView because the binding source is the DataTable.
        Return DirectCast(Me.BindingContext(Me.AirfieldData.Tables("Airports")).Current, DataRowView).Row
    End Function


    Private Sub BtnAbbrechenEventHandler(sender As Object, e As EventArgs) Handles BackButton.Click
        EnableEdits()
    End Sub


    Private Sub BtnCheckedEventHandler(sender As Object, e As EventArgs) Handles SaveButton.Click
        'Nachsehen für Latitude und Longitude
        CodeTextBox.Text = CodeTextBox.Text.ToUpper
        ShortCodeTextBox.Text = ShortCodeTextBox.Text.ToUpper
        SixCharTextBox.Text = SixCharTextBox.Text.ToUpper
        ' The checks run before UpdateGUI, so nothing is written while a required field is empty.
        If NameTextBox.Text.Trim.Length = 0 OrElse SecondNameTextBox.Text.Trim.Length = 0 Then
            MessageBox.Show("Enter an ICAO and an NAME in the fields above." & vbCrLf & "NOTE: When you write a new airfield, the buttons below will have no effect until the ICAO and OTHER logs are filled in.", "ICAO and Other text box is empty !", MessageBoxButtons.OK)
            Exit Sub
        End If
        If CodeTextBox.Text.Trim.Length = 0 Then
            MessageBox.Show("Write the alphanumeric designator of the airfield into the box 'Name'" & Environment.NewLine & "(NOTE: ICAO designator must have 4 letters", "Name designator of the airfield is missing. Please enter it.", MessageBoxButtons.OK)
            Exit Sub
        End If

        UpdateGUI()
        DisableEdits()
        ' Both values at 0 are what a new row gets, so this is treated as "not entered". It only
        ' warns, because the row has already been written.
        If LatitudeControl.Degrees = 0 AndAlso LongitudeControl.Degrees = 0 Then
            MessageBox.Show("When you make a new airfield, the Latitude and Longitude of the airfield will not be filled in. Please write the latitude and longitude in the appropriate boxes.", "No Latitude and Longitude have been entered", MessageBoxButtons.OK)
        End If
    End Sub


    Private Sub EnableEdits()
        ' While editing, the add, back, OK and go-to buttons are disabled until DisableEdits runs.
        AppHelpers.SetControlsEnabled(True, New Control() {NameTextBox, SecondNameTextBox, CodeTextBox, ShortCodeTextBox, SixCharTextBox,
                                                 LatitudeControl, LongitudeControl, SaveButton, RefreshButton,
                                                 PreviousButton, FirstButton, NextButton, LastButton})
        AppHelpers.SetControlsEnabled(False, New Control() {AddButton, BackButton, OkButton, GoToButton})
    End Sub


    Private Sub DisableEdits()
        AppHelpers.SetControlsEnabled(False, New Control() {NameTextBox, SecondNameTextBox, CodeTextBox, ShortCodeTextBox, SixCharTextBox,
                                                  LatitudeControl, LongitudeControl, SaveButton, RefreshButton,
                                                  PreviousButton, FirstButton, NextButton, LastButton})
        AppHelpers.SetControlsEnabled(True, New Control() {AddButton, BackButton, OkButton, GoToButton})
    End Sub


    Private Sub FrmCloseEventHandler(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Am Schluss: Wurde nicht gespeichert
        If SaveButton.Enabled Then
            Dim ans As DialogResult = MessageBox.Show("Close Network Table without saving the last entry ?", "Close without saving ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ans = DialogResult.Yes Then
                ' If the save checks fail, the form still closes after this.
                SaveButton.PerformClick()
            Else
                ' Answering No deletes the current row from the database, not only the unsaved
                ' edits.
                CurrentRow.Delete()
                adapterObject.Update(AirfieldData.Tables("Airports"))
            End If
        End If
        adapterObject.SelectCommand.CommandText = ""
        adapterObject.SelectCommand.Connection.Close()
        adapterObject.SelectCommand.Dispose()
        adapterObject.SelectCommand.Connection.Dispose()
        ' StartPosition is Manual, so the location saved here is applied by the next Load.
        SettingsAccess.Settings.EditAirfieldsLocation = Me.Location
        SettingsAccess.Settings.Save()
    End Sub


    ' Form-Loading Event
    Private Sub FormLoadingEventHandler(sender As Object, e As EventArgs) Handles Me.Load
        Me.Location = SettingsAccess.Settings.EditAirfieldsLocation
        ' verwendete Objekte
        commandObject = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommand")
        builderObject = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbCommandBuilder")
        connectionObject = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbConnection")
        adapterObject = AppHelpers.HostAssembly.CreateInstance("System.Data.OleDb.OleDbDataAdapter")

        connectionObject = AppHelpers.GetAirfieldsConnection()
        commandObject.Connection = AppHelpers.GetAirfieldsConnection()
        commandObject.CommandText = "SELECT * FROM Airports"
        adapterObject.SelectCommand = commandObject
        builderObject.DataAdapter = adapterObject
        ' Brackets quote the generated column names, which is needed because some of them contain
        ' spaces, such as "End of RM".
        builderObject.QuotePrefix = "["
        builderObject.QuoteSuffix = "]"

        ' Backgroundworker Job
        backgroundWorker1.RunWorkerAsync()
    End Sub


    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles backgroundWorker1.DoWork
        ' Laden der Fill Tabelle
        ' Tabelle im Hintergrund laden
        Me.AirfieldData.Clear()
        adapterObject.FillSchema(AirfieldData, SchemaType.Source, "Airports")
        adapterObject.Fill(AirfieldData, "Airports")

        ' A non-empty PickedAirfieldKey preselects the row with that key. If FindIndex returns -1, the
        ' position is left unchanged.
        If AppHelpers.PickedAirfieldKey.Length <> 0 Then
            Dim airportRows As List(Of DataRow) = AirfieldData.Tables("Airports").Rows.Cast(Of DataRow)().ToList
            Dim fRow As Int32 = airportRows.FindIndex(Function(uRow) uRow.Item("Other").Equals(AppHelpers.PickedAirfieldKey))
            If fRow >= 0 Then
                Me.BindingContext(Me.AirfieldData.Tables("Airports")).Position = fRow
            End If
        End If
    End Sub


    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted
        If (AppHelpers.PickedAirfieldKey.Length = 0) Then
            ' With no preselected key, the dialog starts by creating a new record.
            Me.AddButton.PerformClick()
        Else
            BindAirfieldsControls()
            DisableEdits()
        End If
    End Sub


    Private Sub BindAirfieldsControls()
        ' Binding lädt die DataSets in die GUI-Boxen
        Dim bm As BindingManagerBase = Me.BindingContext(Me.AirfieldData.Tables("Airports"))
        ' Concatenating with String.Empty turns a DBNull column into an empty string.
        Me.NameTextBox.Text = Me.AirfieldData.Tables("Airports").Rows(bm.Position)("AirfieldName") & String.Empty
        Me.SecondNameTextBox.Text = Me.AirfieldData.Tables("Airports").Rows(bm.Position)("SecondName") & String.Empty
        Me.CodeTextBox.Text = Me.AirfieldData.Tables("Airports").Rows(bm.Position)("Name") & String.Empty
        Me.ShortCodeTextBox.Text = Me.AirfieldData.Tables("Airports").Rows(bm.Position)("End of RM") & String.Empty
        Me.SixCharTextBox.Text = Me.AirfieldData.Tables("Airports").Rows(bm.Position)("Location") & String.Empty
        Me.KeyTextBox.Text = Me.AirfieldData.Tables("Airports").Rows(bm.Position)("Other") & String.Empty
        ' CDbl throws on DBNull, so LatD and LonD must hold a value. New rows set both to 0.
        Me.LatitudeControl.Degrees = CDbl(Me.AirfieldData.Tables("Airports").Rows(bm.Position)("LatD"))
        Me.LongitudeControl.Degrees = CDbl(Me.AirfieldData.Tables("Airports").Rows(bm.Position)("LonD"))

        ' The text reads like "Entry No3/10" and is 1-based.
        Me.PositionTextBox.Text = "Entry No" & (bm.Position + 1).ToString & "/" & bm.Count.ToString
        bm = Nothing
    End Sub


    Private Sub UpdateGUI() ' Binding lädt die DGs in das DataSet
        Dim bm As BindingManagerBase = Me.BindingContext(Me.AirfieldData.Tables(0))
        Me.AirfieldData.Tables("Airports").Rows(bm.Position)("AirfieldName") = Me.NameTextBox.Text.Trim & String.Empty
        Me.AirfieldData.Tables("Airports").Rows(bm.Position)("SecondName") = Me.SecondNameTextBox.Text.Trim & String.Empty
        Me.AirfieldData.Tables("Airports").Rows(bm.Position)("Name") = Me.CodeTextBox.Text.Trim & String.Empty
        Me.AirfieldData.Tables("Airports").Rows(bm.Position)("End of RM") = Me.ShortCodeTextBox.Text.Trim & String.Empty
        Me.AirfieldData.Tables("Airports").Rows(bm.Position)("Location") = Me.SixCharTextBox.Text.Trim & String.Empty
        Me.AirfieldData.Tables("Airports").Rows(bm.Position)("LatD") = Me.LatitudeControl.Degrees
        Me.AirfieldData.Tables("Airports").Rows(bm.Position)("LonD") = Me.LongitudeControl.Degrees

        Me.AirfieldData.Tables("Airports").Rows(bm.Position)("Other") = Me.KeyTextBox.Text.Trim
        Me.PositionTextBox.Text = "Entry No" & (bm.Position + 1).ToString & "/" & bm.Count.ToString

        ' This writes all pending row changes to the database.
        adapterObject.Update(AirfieldData, "Airports")
        bm = Nothing
    End Sub


End Class
