Option Strict Off
Option Explicit On
Imports System.IO

Public NotInheritable Class RecordEditorForm
  Dim obj As Object
  Dim obj1 As Object
  Dim GroupRS As Object
  Dim tmpTable As Object
  Dim cmdBuilder As Object
  Dim fuelLogAdapter As Object
  Dim dataReader As Object
  Dim FuelLogID As Integer
  Dim byteData As Byte()
  Private WithEvents _LoadWorker As New System.ComponentModel.BackgroundWorker
  Dim suggestionsLoaded As Boolean = False
  Dim mAmt As New AutoCompleteStringCollection
  Dim mFrom As New AutoCompleteStringCollection
  Dim mTo As New AutoCompleteStringCollection

  Private Sub NextB_Click(sender As Object, e As EventArgs) Handles NextButton.Click
    Dim xyz_currency_manager As CurrencyManager
    xyz_currency_manager = CType(BindingContext(DataSet.Tables(0)), _
       CurrencyManager)
    ' An empty table has Position -1 and Count 0, so this also beeps there instead of moving.
    If xyz_currency_manager.Position = xyz_currency_manager.Count - 1 Then
      Beep()
    Else
      xyz_currency_manager.Position = xyz_currency_manager.Position + 1
      Me.displayrecord()
    End If
  End Sub

  Private Sub PreviousB_Click(sender As Object, e As EventArgs) Handles PreviousButton.Click
    'If it's already at the first row, won't try to move to the previous
    Dim xyz_currency_manager As CurrencyManager

    xyz_currency_manager = CType(BindingContext(DataSet.Tables(0)), _
       CurrencyManager)

    If xyz_currency_manager.Position = 0 Then
      ' Can't go back from here.
      Beep()
    Else
      xyz_currency_manager.Position = xyz_currency_manager.Position - 1
      displayrecord()
    End If

  End Sub

  Private Sub LastB_Click(sender As Object, e As EventArgs) Handles LastButton.Click
    Dim xyz_currency_manager As CurrencyManager

    xyz_currency_manager = CType(BindingContext(DataSet.Tables(0)), _
       CurrencyManager)
    xyz_currency_manager.Position = xyz_currency_manager.Count - 1
    displayrecord()
  End Sub

  Private Sub FirstB_Click(sender As Object, e As EventArgs) Handles FirstButton.Click
    Dim xyz_currency_manager As CurrencyManager

    xyz_currency_manager = CType(BindingContext(DataSet.Tables(0)), _
       CurrencyManager)
    xyz_currency_manager.Position = 0
    displayrecord()
  End Sub

  Private Sub Command1_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
    Me.Close()
  End Sub

  Private Sub SimpleList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
    ' This is restored on Load, and StartPosition is Manual so the saved location is used.
    My.Settings.SimEntryLocation = Me.Location
    My.Settings.Save()
  End Sub

  Private Sub SimpleList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Me.Location = My.Settings.SimEntryLocation

    GroupRS = AppHelpers.HostAssembly.CreateInstance("")
    GroupRS.Connection = AppHelpers.GetLogbookConnection()
    GroupRS.CommandType = CommandType.Text
    GroupRS.CommandText = "SELECT Image_ FROM FuelLog WHERE" & _
                            " FuelLogId = @FuelLogId"
    GroupRS.Parameters.Add("@FuelLogId", SqlDbType.Int)
    ' Prepare needs an open connection. Every database step here follows the same pattern: open
    ' only if closed, then close.
    If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
      AppHelpers.GetLogbookConnection().Open()
    End If
    GroupRS.Prepare()
    AppHelpers.GetLogbookConnection().Close()

    obj1 = AppHelpers.HostAssembly.CreateInstance("")
    obj = AppHelpers.HostAssembly.CreateInstance("")
    tmpTable = AppHelpers.HostAssembly.CreateInstance("System.Data.DataTable")
    cmdBuilder = AppHelpers.HostAssembly.CreateInstance("")
    fuelLogAdapter = AppHelpers.HostAssembly.CreateInstance("System.Data.Common.DataCommand")
    cmdBuilder.DataAdapter = fuelLogAdapter

    obj1.CommandType = CommandType.Text
    obj1.Connection = AppHelpers.GetLogbookConnection()
    obj1.CommandText = "SELECT * FROM FuelLog ORDER BY TripNo"
    fuelLogAdapter.SelectCommand = obj1
    fuelLogAdapter.SelectCommand.Connection = AppHelpers.GetLogbookConnection()

    DataSet.Clear()
    fuelLogAdapter.Fill(DataSet)
    If DataSet.Tables(0).Rows.Count > 0 Then
      ' Rows come ordered by TripNo, so the form opens on the row with the highest TripNo.
      Me.BindingContext(DataSet.Tables(0)).Position = BindingContext(DataSet.Tables(0)).Count - 1
    Else
      CancelButton.Enabled = False
      DeleteButton.Enabled = False
    End If
    displayrecord()
    loadacfs()
    ' The limit is the start of tomorrow, so today stays selectable whatever its time of day.
    DatePicker.MaxDate = New Date(Now.Year, Now.Month, Now.Day, 0, 0, 0, DateTimeKind.Utc).AddDays(1)

  End Sub

  Private Sub loadacfs()
    TitleTextBox.SuspendLayout()
    KeywordTextBox.SuspendLayout()

    ' Suggestions are switched off and the sources detached before the collections are cleared.
    ' The boxes get them back only in RunWorkerCompleted.
    TitleTextBox.AutoCompleteMode = AutoCompleteMode.None
    KeywordTextBox.AutoCompleteMode = AutoCompleteMode.None
    TitleTextBox.AutoCompleteCustomSource.Clear()
    KeywordTextBox.AutoCompleteCustomSource.Clear()
    mAmt.Clear()
    SubjectTextBox.SuspendLayout()
    SubjectTextBox.AutoCompleteMode = AutoCompleteMode.None
    SubjectTextBox.AutoCompleteCustomSource.Clear()
    mFrom.Clear()

    NoteTextBox.SuspendLayout()
    NoteTextBox.AutoCompleteMode = AutoCompleteMode.None
    NoteTextBox.AutoCompleteCustomSource.Clear()
    mTo.Clear()

    ' RunWorkerAsync raises InvalidOperationException if the worker is still busy, so this must
    ' not be called again before RunWorkerCompleted.
    _LoadWorker.RunWorkerAsync()
  End Sub

  Private Sub _Form1_DoWork_(sender As Object, e As System.ComponentModel.DoWorkEventArgs) _
   Handles _LoadWorker.DoWork
    obj.CommandText = "SELECT DISTINCT Amount FROM FuelLog"
    obj.CommandType = CommandType.Text
    obj.Connection = AppHelpers.GetLogbookConnection()
    Try
      If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
        AppHelpers.GetLogbookConnection().Open()
      End If
      dataReader = obj.ExecuteReader
      Do While dataReader.Read
        ' The worker fills collections that are not attached to any control yet. A read error is
        ' swallowed and leaves the list partly filled.
        mAmt.Add(dataReader(0))
      Loop
    Catch
    Finally
      ' The connection is shared, so each query closes it and the next one opens it again.
      AppHelpers.GetLogbookConnection().Close()
    End Try
    obj.CommandText = "SELECT DISTINCT [From] FROM FuelLog"
    Try
      If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
        AppHelpers.GetLogbookConnection().Open()
      End If
      dataReader = obj.ExecuteReader
      Do While dataReader.Read
        mFrom.Add(dataReader(0))
      Loop
    Catch
    Finally
      AppHelpers.GetLogbookConnection().Close()
    End Try
    obj.CommandText = "SELECT DISTINCT [To] FROM FuelLog"
    Try
      If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
        AppHelpers.GetLogbookConnection().Open()
      End If
      dataReader = obj.ExecuteReader
      Do While dataReader.Read
        mTo.Add(dataReader(0))
      Loop
    Catch
    Finally
      AppHelpers.GetLogbookConnection().Close()
    End Try
  End Sub

  Private Sub _Form1_RunWorkerCompleted_(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) _
          Handles _LoadWorker.RunWorkerCompleted

    TitleTextBox.AutoCompleteCustomSource = mAmt
    KeywordTextBox.AutoCompleteCustomSource = mAmt
    TitleTextBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
    KeywordTextBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
    TitleTextBox.AutoCompleteSource = AutoCompleteSource.CustomSource
    KeywordTextBox.AutoCompleteSource = AutoCompleteSource.CustomSource
    TitleTextBox.ResumeLayout()
    KeywordTextBox.ResumeLayout()

    SubjectTextBox.AutoCompleteCustomSource = mFrom
    SubjectTextBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
    SubjectTextBox.AutoCompleteSource = AutoCompleteSource.CustomSource
    SubjectTextBox.ResumeLayout()

    NoteTextBox.AutoCompleteCustomSource = mTo
    NoteTextBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
    NoteTextBox.AutoCompleteSource = AutoCompleteSource.CustomSource
    NoteTextBox.ResumeLayout()
    suggestionsLoaded = True

  End Sub

  Private Sub displayrecord()
    ' Any failing line is skipped and the next one runs. With an empty table, the field lines fail
    ' and the controls keep their previous values. When a record has no picture, the MemoryStream
    ' line fails and the picture box stays empty.
    On Error Resume Next
    Dim xyz_currency_manager As CurrencyManager

    xyz_currency_manager = CType(BindingContext(DataSet.Tables(0)), CurrencyManager)

    'determine if record is a current record and pick the right FuelLogId
    FuelLogID = DataSet.Tables(0).Rows(xyz_currency_manager.Position).Item("FuelLogId")

    '  Finally populate the form fields with the contents of the database.
    DatePicker.Value = DataSet.Tables(0).Rows(xyz_currency_manager.Position).Item("FuelLogDate")
    SubjectTextBox.Text = DataSet.Tables(0).Rows(xyz_currency_manager.Position).Item("To") & String.Empty
    NoteTextBox.Text = DataSet.Tables(0).Rows(xyz_currency_manager.Position).Item("Amount") & String.Empty
    TimeBox.Mins = Convert.ToInt32(Val(DataSet.Tables(0).Rows(xyz_currency_manager.Position).Item("Time")))
    TitleTextBox.Text = DataSet.Tables(0).Rows(xyz_currency_manager.Position).Item("Ftype") & String.Empty
    KeywordTextBox.Text = DataSet.Tables(0).Rows(xyz_currency_manager.Position).Item("Receiptno") & String.Empty
    PageTextBox.Text = "Record " & (xyz_currency_manager.Position + 1).ToString & _
        " of " & xyz_currency_manager.Count.ToString
    'Check if there is a picture
    GroupRS.Parameters("@FuelLogId").Value = FuelLogID
    If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
      AppHelpers.GetLogbookConnection().Open()
    End If
    ' byteData is shared with updaterecord and Command2_Click, so whatever is read here is what a
    ' later Save sends back in its image branch.
    byteData = GroupRS.ExecuteScalar
    AppHelpers.GetLogbookConnection().Close()
    ' The box is cleared before loading so that a record without a picture does not keep showing
    ' the previous record's picture when the next line is skipped.
    PictureBox.Image = Nothing
    Using ms As New IO.MemoryStream(byteData)
      Using picture As Image = Image.FromStream(ms)
        PictureBox.Image = New Bitmap(picture)
      End Using
    End Using
  End Sub

  Private Sub updaterecord()

    Dim tmpTable_currency_manager As CurrencyManager


    tmpTable_currency_manager = CType(BindingContext(DataSet.Tables(0)), _
        CurrencyManager)
    '  Don't assume that just because the record is displayed, it hasn't changed.
    '  Therefore always populate the data without checking for changes.
    With tmpTable_currency_manager

      ' Stored as a short date string, which drops the time of day and uses the current culture's
      ' format.
      DataSet.Tables(0).Rows(.Position).Item("FuelLogDate") = DatePicker.Value.ToShortDateString
      DataSet.Tables(0).Rows(.Position).Item("To") = SubjectTextBox.Text & String.Empty
      DataSet.Tables(0).Rows(.Position).Item("Amount") = NoteTextBox.Text & String.Empty
      DataSet.Tables(0).Rows(.Position).Item("Time") = TimeBox.Mins

      DataSet.Tables(0).Rows(.Position).Item("Ftype") = TitleTextBox.Text & String.Empty
      DataSet.Tables(0).Rows(.Position).Item("Receiptno") = KeywordTextBox.Text & String.Empty

      PageTextBox.Text = "Record " & (.Position + 1).ToString & " of " & .Count.ToString
    End With  'End with tmpTable_currency_manager

    '  Send those changes to the database.
    fuelLogAdapter.Update(DataSet.Tables(0))

    'save image
    If byteData IsNot Nothing AndAlso byteData.Length > 0 Then
      GroupRS.CommandText = "SELECT * FROM FuelLog WHERE FuelLogID=" & FuelLogID
      If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
        AppHelpers.GetLogbookConnection().Open()
      End If
      GroupRS.ExecuteNonQuery()
      AppHelpers.GetLogbookConnection().Close()
      GroupRS.Parameters.Clear()
      GroupRS.CommandText = ""
      GroupRS.Parameters.AddWithValue("", FuelLogID)
      GroupRS.Parameters.AddWithValue("", byteData)
      If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
        AppHelpers.GetLogbookConnection().Open()
      End If
      GroupRS.Prepare()
      GroupRS.ExecuteNonQuery()
      AppHelpers.GetLogbookConnection().Close()
      GroupRS.Parameters.Clear()
      ' The SELECT with its single @FuelLogId parameter is restored because displayrecord sets
      ' that parameter by name. Every branch that rewrites GroupRS must end this way.
      GroupRS.CommandText = "SELECT Image_ FROM FuelLog WHERE" & _
                              " FuelLogId = @FuelLogId"
      GroupRS.Parameters.Add("@FuelLogId", SqlDbType.Int)
      If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
        AppHelpers.GetLogbookConnection().Open()
      End If
      GroupRS.Prepare()
      AppHelpers.GetLogbookConnection().Close()
    End If
    CancelButton.Enabled = True
    DeleteButton.Enabled = True
  End Sub

  Private Function GetFile(ByVal path As String) As Byte()
    'Open the file in a stream
    Dim fs As New FileStream(path, FileMode.Open, FileAccess.Read)

    'Create a new Binary Reader over the stream
    Dim br As New BinaryReader(fs)

    'Return the byte data
    GetFile = br.ReadBytes(fs.Length)
    ' fs.Length is a Long narrowed to Integer, so a file of 2 GB or more raises OverflowException.
    br.Close()
    fs.Close()
  End Function

  Private Sub Command4_Click(sender As Object, e As EventArgs) Handles AddButton.Click
    Dim row As DataRow

    row = DataSet.Tables(0).NewRow()

    row("FuelLogDate") = New Date(Now.Year, Now.Month, 1, 0, 0, 0, DateTimeKind.Utc).AddMonths(1)
    '  Note that the names in the quotes correspond to the field names in
    '  the database -- not to the names of the controls on the form.  This
    '  is one spot where, if the database's field name changes, you need
    '  to change your code.
    row("To") = String.Empty
    row("Amount") = String.Empty
    row("Time") = 240
    row("Ftype") = String.Empty
    row("Receiptno") = String.Empty

    DataSet.Tables(0).Rows.Add(row)
    ' The new row is inserted, then the table is reloaded so the row holds the values the database
    ' gave it.
    fuelLogAdapter.Update(DataSet.Tables(0))
    DataSet.Clear()
    fuelLogAdapter.Fill(DataSet.Tables(0))

    '  Make this the current record and show it on the form
    Me.BindingContext(DataSet.Tables(0)).Position = BindingContext(DataSet.Tables(0)).Count - 1

    displayrecord()

    ' Only the picker shows the current date. The stored row keeps the first-of-next-month default
    ' until Save writes the picker value back.
    DatePicker.Value = Now

    enableforms()

    RefreshButton.Enabled = False
    DeleteButton.Enabled = True
  End Sub

  Private Sub Command5_Click(sender As Object, e As EventArgs) Handles DeleteButton.Click
    If MessageBox.Show("Are you sure you want to Delete this record?", "Verify Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

      GroupRS.CommandText = "SELECT * FROM FuelLog WHERE FuelLogID=" & FuelLogID
      If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
        AppHelpers.GetLogbookConnection().Open()
      End If
      GroupRS.ExecuteNonQuery()
      AppHelpers.GetLogbookConnection().Close()

      GroupRS.Parameters.Clear()
      GroupRS.CommandText = "SELECT Image_ FROM FuelLog WHERE" & _
                              " FuelLogId = @FuelLogId"
      GroupRS.Parameters.Add("@FuelLogId", SqlDbType.Int)
      If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
        AppHelpers.GetLogbookConnection().Open()
      End If
      GroupRS.Prepare()
      AppHelpers.GetLogbookConnection().Close()
      '  Signal the data controls that a record was deleted
      GetCurrentRow().Delete()
      fuelLogAdapter.Update(DataSet.Tables(0))

      displayrecord()
      disableforms()
      loadacfs()

      ' With no rows left there is no current row for Cancel or Delete to act on.
      If DataSet.Tables(0).Rows.Count = 0 Then
        CancelButton.Enabled = False
        DeleteButton.Enabled = False
      End If
    End If
  End Sub

  Public Function GetCurrentRow() As DataRow
    GetCurrentRow = CType(Me.BindingContext(DataSet.Tables(0)).Current, DataRowView).Row
  End Function

  ''' <summary>
  ''' Cancel puts the form into edit mode; Save or Refresh takes it out.
  ''' </summary>
  Private Sub Command3_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
    enableforms()
  End Sub

  Private Sub Command6_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
    updaterecord()
    disableforms()
    loadacfs()
  End Sub

  ''' <summary>
  ''' This reloads the controls from the in-memory row and the picture from the database, dropping
  ''' unsaved edits.
  ''' </summary>
  Private Sub Command7_Click(sender As Object, e As EventArgs) Handles RefreshButton.Click
    displayrecord()
    disableforms()
  End Sub

  Private Sub enableforms()
    AppHelpers.SetControlsEnabled(True, New Control() {DatePicker, SubjectTextBox, NoteTextBox, TimeBox, TitleTextBox, KeywordTextBox, SaveButton, RefreshButton, ChoosePictureButton})
    AppHelpers.SetControlsEnabled(False, New Control() {AddButton, DeleteButton, CancelButton, CloseButton, FirstButton, PreviousButton, NextButton, LastButton})
  End Sub

  Private Sub disableforms()
    AppHelpers.SetControlsEnabled(False, New Control() {DatePicker, SubjectTextBox, NoteTextBox, TimeBox, TitleTextBox, KeywordTextBox, SaveButton, RefreshButton, ChoosePictureButton})
    AppHelpers.SetControlsEnabled(True, New Control() {AddButton, DeleteButton, CancelButton, CloseButton, FirstButton, PreviousButton, NextButton, LastButton})
    Try
      Me.Cursor = Cursors.WaitCursor
      Dim frm As Form

      ' The form must be an MDI child, because a missing MdiParent raises an error here and only
      ' the Finally block runs. Only the first ResultGridForm found is reloaded.
      For Each frm In MdiParent.MdiChildren
        If TypeOf frm Is ResultGridForm Then
          CType(frm, ResultGridForm).LoadResults()
          Exit For
        End If
      Next frm
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub

  Public Sub MoveToRecord(loc As Integer)
    ' This waits on the UI thread until the first autocomplete load has finished. suggestionsLoaded is set
    ' only in RunWorkerCompleted and never reset, so only calls made before then wait. DoEvents
    ' lets other events run during the wait.
    Do While Not suggestionsLoaded
      Application.DoEvents()
    Loop
    Try
      ' The form only moves while it is not in edit mode, so unsaved edits in the controls are not
      ' overwritten.
      If Not SaveButton.Enabled Then
        Me.BindingContext(DataSet.Tables(0)).Position = loc
        displayrecord()
      End If
    Catch
    End Try
  End Sub

  Private Sub ToUnit_Click(sender As Object, e As EventArgs) Handles KeywordLookupButton.Click
    ' PersonKey carries the text to PersonEditorForm and back. An empty result, or a box that is
    ' not in edit mode, leaves the text unchanged.
    AppHelpers.PersonKey = KeywordTextBox.Text
    Dim Abt = New PersonEditorForm

    Abt.ShowDialog()
    If AppHelpers.PersonKey <> String.Empty Then
      If KeywordTextBox.Enabled = True Then
        KeywordTextBox.Text = AppHelpers.PersonKey
      End If
    End If
  End Sub

  Private Sub _From_Click(sender As Object, e As EventArgs) Handles TitleLookupButton.Click
    AppHelpers.PersonKey = TitleTextBox.Text
    Dim ABt = New PersonEditorForm
    ABt.ShowDialog()
    If AppHelpers.PersonKey <> String.Empty Then
      If TitleTextBox.Enabled = True Then
        TitleTextBox.Text = AppHelpers.PersonKey
      End If
    End If
  End Sub

  Private Sub CrewName_LostFocus(sender As Object, e As EventArgs) Handles TitleTextBox.Leave, KeywordTextBox.Leave
    ' sender is late-bound, which Option Strict Off allows, so both boxes share this handler.
    sender.Text = StrConv(sender.Text, VbStrConv.ProperCase)
  End Sub

  Private Sub Command2_Click(sender As Object, e As EventArgs) Handles ChoosePictureButton.Click
    Dim pictureFile As String = My.Settings.PicFileName
    If pictureFile = String.Empty Then
      pictureFile = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
    End If

    With OpenFileDialog
      .Title = "Select Picture to Import"
      .FileName = String.Empty
      .InitialDirectory = pictureFile
      .Filter = "Picture Files (*.jpg;*.bmp;*.gif)|*.jpg;*.bmp;*.gif|All Files (*.*)|*.*"
    End With

    ' Any result other than Cancel counts as a chosen file.
    If OpenFileDialog.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
      byteData = GetFile(OpenFileDialog.FileName)

      ' A Bitmap made from a file keeps that file open for as long as the image lives.
      Dim img As New Bitmap(OpenFileDialog.FileName)
      img.MakeTransparent()
      PictureBox.Image = img
      PictureBox.Refresh()
    Else
      If MessageBox.Show(" Do you just want to clean the view?", "Clean Photos", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
        PictureBox.Image = Nothing

        GroupRS.CommandText = "SELECT * FROM FuelLog WHERE FuelLogID=" & FuelLogID
        If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
          AppHelpers.GetLogbookConnection().Open()
        End If
        GroupRS.ExecuteNonQuery()
        AppHelpers.GetLogbookConnection().Close()

        GroupRS.Parameters.Clear()
        GroupRS.CommandText = "SELECT Image_ FROM FuelLog WHERE" & _
                                " FuelLogId = @FuelLogId"
        GroupRS.Parameters.Add("@FuelLogId", SqlDbType.Int)
        If AppHelpers.GetLogbookConnection().State = ConnectionState.Closed Then
          AppHelpers.GetLogbookConnection().Open()
        End If
        GroupRS.Prepare()
        AppHelpers.GetLogbookConnection().Close()
        ' byteData is cleared so that a later Save does not write the removed picture again.
        byteData = Nothing
        PictureBox.Image = Nothing

      End If
    End If
  End Sub
End Class
