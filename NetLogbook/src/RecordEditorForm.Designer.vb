Option Strict Off
Option Explicit On
Partial Class RecordEditorForm
  Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()
  End Sub

  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
    If Disposing Then
      If Not components Is Nothing Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(Disposing)
  End Sub

  'Required by the Windows Form Designer
  Private ReadOnly components As System.ComponentModel.IContainer
  Friend WithEvents DateLabel As System.Windows.Forms.Label
  Friend WithEvents SubjectLabel As System.Windows.Forms.Label
  Friend WithEvents NoteLabel As System.Windows.Forms.Label
  Friend WithEvents CodeLabel As System.Windows.Forms.Label
  Friend WithEvents AddButton As System.Windows.Forms.Button
  Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
  Friend WithEvents SaveButton As System.Windows.Forms.Button
  Friend WithEvents CloseButton As System.Windows.Forms.Button
  Friend WithEvents DatePicker As System.Windows.Forms.DateTimePicker
  Friend WithEvents SubjectTextBox As System.Windows.Forms.TextBox
  Friend WithEvents NoteTextBox As System.Windows.Forms.TextBox
  Friend WithEvents NavigationPanel As System.Windows.Forms.Panel
  Friend WithEvents LastButton As System.Windows.Forms.Button
  Friend WithEvents PageTextBox As System.Windows.Forms.TextBox
  Friend WithEvents PreviousButton As System.Windows.Forms.Button
  Friend WithEvents FirstButton As System.Windows.Forms.Button
  Friend WithEvents NextButton As System.Windows.Forms.Button
  Friend WithEvents RefreshButton As System.Windows.Forms.Button
  Friend WithEvents TimeBox As Global.TimeBox.TimeBox
  Friend WithEvents DataSet As System.Data.DataSet
  Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
  Friend WithEvents TitleTextBox As System.Windows.Forms.TextBox
  Friend WithEvents TitleLabel As System.Windows.Forms.Label
  Friend WithEvents KeywordTextBox As System.Windows.Forms.TextBox
  Friend WithEvents KeywordLabel As System.Windows.Forms.Label
  Friend WithEvents TitleLookupButton As System.Windows.Forms.Button
  Friend WithEvents KeywordLookupButton As System.Windows.Forms.Button
  Friend WithEvents StatusLabel As System.Windows.Forms.Label
  Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
  Friend WithEvents ChoosePictureButton As System.Windows.Forms.Button
  Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
  Friend WithEvents DeleteButton As System.Windows.Forms.Button

  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordEditorForm))
    Me.DateLabel = New System.Windows.Forms.Label()
    Me.SubjectTextBox = New System.Windows.Forms.TextBox()
    Me.SubjectLabel = New System.Windows.Forms.Label()
    Me.NoteTextBox = New System.Windows.Forms.TextBox()
    Me.NoteLabel = New System.Windows.Forms.Label()
    Me.CodeLabel = New System.Windows.Forms.Label()
    Me.DatePicker = New System.Windows.Forms.DateTimePicker()
    Me.AddButton = New System.Windows.Forms.Button()
    Me.DeleteButton = New System.Windows.Forms.Button()
    Me.CancelButton = New System.Windows.Forms.Button()
    Me.SaveButton = New System.Windows.Forms.Button()
    Me.CloseButton = New System.Windows.Forms.Button()
    Me.NavigationPanel = New System.Windows.Forms.Panel()
    Me.LastButton = New System.Windows.Forms.Button()
    Me.NextButton = New System.Windows.Forms.Button()
    Me.PreviousButton = New System.Windows.Forms.Button()
    Me.FirstButton = New System.Windows.Forms.Button()
    Me.PageTextBox = New System.Windows.Forms.TextBox()
    Me.RefreshButton = New System.Windows.Forms.Button()
    Me.TimeBox = New Global.TimeBox.TimeBox()
    Me.DataSet = New System.Data.DataSet()
    Me.HelpProvider = New System.Windows.Forms.HelpProvider()
    Me.TitleTextBox = New System.Windows.Forms.TextBox()
    Me.TitleLabel = New System.Windows.Forms.Label()
    Me.KeywordTextBox = New System.Windows.Forms.TextBox()
    Me.KeywordLabel = New System.Windows.Forms.Label()
    Me.TitleLookupButton = New System.Windows.Forms.Button()
    Me.KeywordLookupButton = New System.Windows.Forms.Button()
    Me.StatusLabel = New System.Windows.Forms.Label()
    Me.PictureBox = New System.Windows.Forms.PictureBox()
    Me.ChoosePictureButton = New System.Windows.Forms.Button()
    Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
    Me.NavigationPanel.SuspendLayout()
    CType(Me.DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'DateLabel
    '
    Me.HelpProvider.SetHelpKeyword(Me.DateLabel, "")
    Me.HelpProvider.SetHelpNavigator(Me.DateLabel, System.Windows.Forms.HelpNavigator.Topic)
    Me.DateLabel.Location = New System.Drawing.Point(28, 16)
    Me.DateLabel.Name = "DateLabel"
    Me.HelpProvider.SetShowHelp(Me.DateLabel, True)
    Me.DateLabel.Size = New System.Drawing.Size(68, 20)
    Me.DateLabel.TabIndex = 0
    Me.DateLabel.Text = ""
    Me.DateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'SubjectTextBox
    '
    Me.SubjectTextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
    Me.SubjectTextBox.Enabled = False
    Me.HelpProvider.SetHelpKeyword(Me.SubjectTextBox, "")
    Me.HelpProvider.SetHelpNavigator(Me.SubjectTextBox, System.Windows.Forms.HelpNavigator.Topic)
    Me.SubjectTextBox.Location = New System.Drawing.Point(108, 43)
    Me.SubjectTextBox.MaxLength = 14
    Me.SubjectTextBox.Name = "SubjectTextBox"
    Me.HelpProvider.SetShowHelp(Me.SubjectTextBox, True)
    Me.SubjectTextBox.Size = New System.Drawing.Size(123, 20)
    Me.SubjectTextBox.TabIndex = 1
    '
    'SubjectLabel
    '
    Me.HelpProvider.SetHelpKeyword(Me.SubjectLabel, "")
    Me.HelpProvider.SetHelpNavigator(Me.SubjectLabel, System.Windows.Forms.HelpNavigator.Topic)
    Me.SubjectLabel.Location = New System.Drawing.Point(28, 47)
    Me.SubjectLabel.Name = "SubjectLabel"
    Me.HelpProvider.SetShowHelp(Me.SubjectLabel, True)
    Me.SubjectLabel.Size = New System.Drawing.Size(68, 20)
    Me.SubjectLabel.TabIndex = 3
    Me.SubjectLabel.Text = ""
    Me.SubjectLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NoteTextBox
    '
    Me.NoteTextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
    Me.NoteTextBox.Enabled = False
    Me.HelpProvider.SetHelpKeyword(Me.NoteTextBox, "")
    Me.HelpProvider.SetHelpNavigator(Me.NoteTextBox, System.Windows.Forms.HelpNavigator.Topic)
    Me.NoteTextBox.Location = New System.Drawing.Point(108, 74)
    Me.NoteTextBox.MaxLength = 20
    Me.NoteTextBox.Name = "NoteTextBox"
    Me.HelpProvider.SetShowHelp(Me.NoteTextBox, True)
    Me.NoteTextBox.Size = New System.Drawing.Size(184, 20)
    Me.NoteTextBox.TabIndex = 2
    '
    'NoteLabel
    '
    Me.HelpProvider.SetHelpKeyword(Me.NoteLabel, "")
    Me.HelpProvider.SetHelpNavigator(Me.NoteLabel, System.Windows.Forms.HelpNavigator.Topic)
    Me.NoteLabel.Location = New System.Drawing.Point(28, 78)
    Me.NoteLabel.Name = "NoteLabel"
    Me.HelpProvider.SetShowHelp(Me.NoteLabel, True)
    Me.NoteLabel.Size = New System.Drawing.Size(68, 20)
    Me.NoteLabel.TabIndex = 5
    Me.NoteLabel.Text = ""
    Me.NoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'CodeLabel
    '
    Me.HelpProvider.SetHelpKeyword(Me.CodeLabel, "")
    Me.HelpProvider.SetHelpNavigator(Me.CodeLabel, System.Windows.Forms.HelpNavigator.Topic)
    Me.CodeLabel.Location = New System.Drawing.Point(28, 109)
    Me.CodeLabel.Name = "CodeLabel"
    Me.HelpProvider.SetShowHelp(Me.CodeLabel, True)
    Me.CodeLabel.Size = New System.Drawing.Size(68, 20)
    Me.CodeLabel.TabIndex = 7
    Me.CodeLabel.Text = ""
    Me.CodeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'DatePicker
    '
    Me.DatePicker.CustomFormat = ""
    Me.DatePicker.Enabled = False
    Me.DatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.HelpProvider.SetHelpKeyword(Me.DatePicker, "")
    Me.HelpProvider.SetHelpNavigator(Me.DatePicker, System.Windows.Forms.HelpNavigator.Topic)
    Me.DatePicker.Location = New System.Drawing.Point(108, 12)
    Me.DatePicker.MinDate = New Date(1903, 12, 17, 0, 0, 0, 0)
    Me.DatePicker.Name = "DatePicker"
    Me.HelpProvider.SetShowHelp(Me.DatePicker, True)
    Me.DatePicker.Size = New System.Drawing.Size(123, 20)
    Me.DatePicker.TabIndex = 0
    '
    'AddButton
    '
    Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.HelpProvider.SetHelpKeyword(Me.AddButton, "")
    Me.HelpProvider.SetHelpNavigator(Me.AddButton, System.Windows.Forms.HelpNavigator.Topic)
    Me.AddButton.Location = New System.Drawing.Point(9, 312)
    Me.AddButton.Name = "AddButton"
    Me.HelpProvider.SetShowHelp(Me.AddButton, True)
    Me.AddButton.Size = New System.Drawing.Size(72, 24)
    Me.AddButton.TabIndex = 4
    Me.AddButton.Text = "Add"
    '
    'DeleteButton
    '
    Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.HelpProvider.SetHelpKeyword(Me.DeleteButton, "")
    Me.HelpProvider.SetHelpNavigator(Me.DeleteButton, System.Windows.Forms.HelpNavigator.Topic)
    Me.DeleteButton.Location = New System.Drawing.Point(89, 312)
    Me.DeleteButton.Name = "DeleteButton"
    Me.HelpProvider.SetShowHelp(Me.DeleteButton, True)
    Me.DeleteButton.Size = New System.Drawing.Size(72, 24)
    Me.DeleteButton.TabIndex = 5
    Me.DeleteButton.Text = ""
    '
    'CancelButton
    '
    Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.HelpProvider.SetHelpKeyword(Me.CancelButton, "")
    Me.HelpProvider.SetHelpNavigator(Me.CancelButton, System.Windows.Forms.HelpNavigator.Topic)
    Me.CancelButton.Location = New System.Drawing.Point(169, 312)
    Me.CancelButton.Name = "CancelButton"
    Me.HelpProvider.SetShowHelp(Me.CancelButton, True)
    Me.CancelButton.Size = New System.Drawing.Size(72, 24)
    Me.CancelButton.TabIndex = 6
    Me.CancelButton.Text = ""
    '
    'SaveButton
    '
    Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.SaveButton.Enabled = False
    Me.HelpProvider.SetHelpKeyword(Me.SaveButton, "")
    Me.HelpProvider.SetHelpNavigator(Me.SaveButton, System.Windows.Forms.HelpNavigator.Topic)
    Me.SaveButton.Location = New System.Drawing.Point(249, 312)
    Me.SaveButton.Name = "SaveButton"
    Me.HelpProvider.SetShowHelp(Me.SaveButton, True)
    Me.SaveButton.Size = New System.Drawing.Size(72, 24)
    Me.SaveButton.TabIndex = 7
    Me.SaveButton.Text = ""
    '
    'CloseButton
    '
    Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.HelpProvider.SetHelpKeyword(Me.CloseButton, "")
    Me.HelpProvider.SetHelpNavigator(Me.CloseButton, System.Windows.Forms.HelpNavigator.Topic)
    Me.CloseButton.Location = New System.Drawing.Point(409, 312)
    Me.CloseButton.Name = "CloseButton"
    Me.HelpProvider.SetShowHelp(Me.CloseButton, True)
    Me.CloseButton.Size = New System.Drawing.Size(72, 24)
    Me.CloseButton.TabIndex = 9
    Me.CloseButton.Text = "Close"
    '
    'NavigationPanel
    '
    Me.NavigationPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.NavigationPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.NavigationPanel.Controls.Add(Me.LastButton)
    Me.NavigationPanel.Controls.Add(Me.NextButton)
    Me.NavigationPanel.Controls.Add(Me.PreviousButton)
    Me.NavigationPanel.Controls.Add(Me.FirstButton)
    Me.NavigationPanel.Controls.Add(Me.PageTextBox)
    Me.HelpProvider.SetHelpKeyword(Me.NavigationPanel, "")
    Me.HelpProvider.SetHelpNavigator(Me.NavigationPanel, System.Windows.Forms.HelpNavigator.Topic)
    Me.NavigationPanel.Location = New System.Drawing.Point(125, 348)
    Me.NavigationPanel.Name = "NavigationPanel"
    Me.HelpProvider.SetShowHelp(Me.NavigationPanel, True)
    Me.NavigationPanel.Size = New System.Drawing.Size(240, 24)
    Me.NavigationPanel.TabIndex = 59
    '
    'LastButton
    '
    Me.HelpProvider.SetHelpKeyword(Me.LastButton, "")
    Me.HelpProvider.SetHelpNavigator(Me.LastButton, System.Windows.Forms.HelpNavigator.Topic)
    Me.LastButton.Location = New System.Drawing.Point(208, 0)
    Me.LastButton.Name = "LastButton"
    Me.HelpProvider.SetShowHelp(Me.LastButton, True)
    Me.LastButton.Size = New System.Drawing.Size(28, 20)
    Me.LastButton.TabIndex = 4
    Me.LastButton.Text = ""
    '
    'NextButton
    '
    Me.HelpProvider.SetHelpKeyword(Me.NextButton, "")
    Me.HelpProvider.SetHelpNavigator(Me.NextButton, System.Windows.Forms.HelpNavigator.Topic)
    Me.NextButton.Location = New System.Drawing.Point(180, 0)
    Me.NextButton.Name = "NextButton"
    Me.HelpProvider.SetShowHelp(Me.NextButton, True)
    Me.NextButton.Size = New System.Drawing.Size(28, 20)
    Me.NextButton.TabIndex = 3
    Me.NextButton.Text = ""
    '
    'PreviousButton
    '
    Me.HelpProvider.SetHelpKeyword(Me.PreviousButton, "")
    Me.HelpProvider.SetHelpNavigator(Me.PreviousButton, System.Windows.Forms.HelpNavigator.Topic)
    Me.PreviousButton.Location = New System.Drawing.Point(28, 0)
    Me.PreviousButton.Name = "PreviousButton"
    Me.HelpProvider.SetShowHelp(Me.PreviousButton, True)
    Me.PreviousButton.Size = New System.Drawing.Size(28, 20)
    Me.PreviousButton.TabIndex = 1
    Me.PreviousButton.Text = ""
    '
    'FirstButton
    '
    Me.HelpProvider.SetHelpKeyword(Me.FirstButton, "")
    Me.HelpProvider.SetHelpNavigator(Me.FirstButton, System.Windows.Forms.HelpNavigator.Topic)
    Me.FirstButton.Location = New System.Drawing.Point(0, 0)
    Me.FirstButton.Name = "FirstButton"
    Me.HelpProvider.SetShowHelp(Me.FirstButton, True)
    Me.FirstButton.Size = New System.Drawing.Size(28, 20)
    Me.FirstButton.TabIndex = 0
    Me.FirstButton.Text = ""
    '
    'PageTextBox
    '
    Me.PageTextBox.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
    Me.HelpProvider.SetHelpKeyword(Me.PageTextBox, "")
    Me.HelpProvider.SetHelpNavigator(Me.PageTextBox, System.Windows.Forms.HelpNavigator.Topic)
    Me.PageTextBox.Location = New System.Drawing.Point(56, 0)
    Me.PageTextBox.Name = "PageTextBox"
    Me.HelpProvider.SetShowHelp(Me.PageTextBox, True)
    Me.PageTextBox.Size = New System.Drawing.Size(124, 20)
    Me.PageTextBox.TabIndex = 2
    '
    'RefreshButton
    '
    Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.RefreshButton.Enabled = False
    Me.HelpProvider.SetHelpKeyword(Me.RefreshButton, "")
    Me.HelpProvider.SetHelpNavigator(Me.RefreshButton, System.Windows.Forms.HelpNavigator.Topic)
    Me.RefreshButton.Location = New System.Drawing.Point(329, 312)
    Me.RefreshButton.Name = "RefreshButton"
    Me.HelpProvider.SetShowHelp(Me.RefreshButton, True)
    Me.RefreshButton.Size = New System.Drawing.Size(72, 24)
    Me.RefreshButton.TabIndex = 8
    Me.RefreshButton.Text = ""
    '
    'TimeBox
    '
    Me.TimeBox.DecHM = False
    Me.TimeBox.Enabled = False
    Me.HelpProvider.SetHelpKeyword(Me.TimeBox, "")
    Me.HelpProvider.SetHelpNavigator(Me.TimeBox, System.Windows.Forms.HelpNavigator.Topic)
    Me.TimeBox.Location = New System.Drawing.Point(108, 105)
    Me.TimeBox.Mins = 0L
    Me.TimeBox.Name = "TimeBox"
    Me.HelpProvider.SetShowHelp(Me.TimeBox, True)
    Me.TimeBox.Size = New System.Drawing.Size(52, 24)
    Me.TimeBox.TabIndex = 3
    Me.TimeBox.TimeText = ""
    '
    'DataSet
    '
    Me.DataSet.DataSetName = "DataSet"
    '
    'HelpProvider
    '
    Me.HelpProvider.HelpNamespace = ""
    '
    'TitleTextBox
    '
    Me.TitleTextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
    Me.TitleTextBox.Enabled = False
    Me.HelpProvider.SetHelpKeyword(Me.TitleTextBox, "")
    Me.HelpProvider.SetHelpNavigator(Me.TitleTextBox, System.Windows.Forms.HelpNavigator.Topic)
    Me.TitleTextBox.Location = New System.Drawing.Point(108, 140)
    Me.TitleTextBox.MaxLength = 40
    Me.TitleTextBox.Name = "TitleTextBox"
    Me.HelpProvider.SetShowHelp(Me.TitleTextBox, True)
    Me.TitleTextBox.Size = New System.Drawing.Size(300, 20)
    Me.TitleTextBox.TabIndex = 60
    '
    'TitleLabel
    '
    Me.HelpProvider.SetHelpKeyword(Me.TitleLabel, "")
    Me.HelpProvider.SetHelpNavigator(Me.TitleLabel, System.Windows.Forms.HelpNavigator.Topic)
    Me.TitleLabel.Location = New System.Drawing.Point(28, 140)
    Me.TitleLabel.Name = "TitleLabel"
    Me.HelpProvider.SetShowHelp(Me.TitleLabel, True)
    Me.TitleLabel.Size = New System.Drawing.Size(68, 20)
    Me.TitleLabel.TabIndex = 61
    Me.TitleLabel.Text = "Ftype"
    Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'KeywordTextBox
    '
    Me.KeywordTextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
    Me.KeywordTextBox.Enabled = False
    Me.HelpProvider.SetHelpKeyword(Me.KeywordTextBox, "")
    Me.HelpProvider.SetHelpNavigator(Me.KeywordTextBox, System.Windows.Forms.HelpNavigator.Topic)
    Me.KeywordTextBox.Location = New System.Drawing.Point(108, 171)
    Me.KeywordTextBox.MaxLength = 40
    Me.KeywordTextBox.Name = "KeywordTextBox"
    Me.HelpProvider.SetShowHelp(Me.KeywordTextBox, True)
    Me.KeywordTextBox.Size = New System.Drawing.Size(300, 20)
    Me.KeywordTextBox.TabIndex = 62
    '
    'KeywordLabel
    '
    Me.HelpProvider.SetHelpKeyword(Me.KeywordLabel, "")
    Me.HelpProvider.SetHelpNavigator(Me.KeywordLabel, System.Windows.Forms.HelpNavigator.Topic)
    Me.KeywordLabel.Location = New System.Drawing.Point(28, 171)
    Me.KeywordLabel.Name = "KeywordLabel"
    Me.HelpProvider.SetShowHelp(Me.KeywordLabel, True)
    Me.KeywordLabel.Size = New System.Drawing.Size(68, 20)
    Me.KeywordLabel.TabIndex = 63
    Me.KeywordLabel.Text = ""
    Me.KeywordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'TitleLookupButton
    '
    Me.HelpProvider.SetHelpKeyword(Me.TitleLookupButton, "")
    Me.HelpProvider.SetHelpNavigator(Me.TitleLookupButton, System.Windows.Forms.HelpNavigator.Topic)
    Me.TitleLookupButton.Image = CType(resources.GetObject("TitleLookupButton.Image"), System.Drawing.Image)
    Me.TitleLookupButton.Location = New System.Drawing.Point(414, 138)
    Me.TitleLookupButton.Name = "TitleLookupButton"
    Me.HelpProvider.SetShowHelp(Me.TitleLookupButton, True)
    Me.TitleLookupButton.Size = New System.Drawing.Size(24, 24)
    Me.TitleLookupButton.TabIndex = 115
    '
    'KeywordLookupButton
    '
    Me.HelpProvider.SetHelpKeyword(Me.KeywordLookupButton, "")
    Me.HelpProvider.SetHelpNavigator(Me.KeywordLookupButton, System.Windows.Forms.HelpNavigator.Topic)
    Me.KeywordLookupButton.Image = CType(resources.GetObject("KeywordLookupButton.Image"), System.Drawing.Image)
    Me.KeywordLookupButton.Location = New System.Drawing.Point(414, 169)
    Me.KeywordLookupButton.Name = "KeywordLookupButton"
    Me.HelpProvider.SetShowHelp(Me.KeywordLookupButton, True)
    Me.KeywordLookupButton.Size = New System.Drawing.Size(24, 24)
    Me.KeywordLookupButton.TabIndex = 116
    '
    'StatusLabel
    '
    Me.StatusLabel.AutoSize = True
    Me.StatusLabel.Location = New System.Drawing.Point(170, 259)
    Me.StatusLabel.Name = "StatusLabel"
    Me.StatusLabel.Size = New System.Drawing.Size(71, 13)
    Me.StatusLabel.TabIndex = 119
    Me.StatusLabel.Text = ""
    '
    'PictureBox
    '
    Me.PictureBox.BackColor = System.Drawing.Color.Transparent
    Me.PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PictureBox.Enabled = False
    Me.PictureBox.InitialImage = Nothing
    Me.PictureBox.Location = New System.Drawing.Point(170, 212)
    Me.PictureBox.Name = "PictureBox"
    Me.PictureBox.Size = New System.Drawing.Size(200, 40)
    Me.PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox.TabIndex = 118
    Me.PictureBox.TabStop = False
    '
    'ChoosePictureButton
    '
    Me.ChoosePictureButton.Enabled = False
    Me.ChoosePictureButton.Location = New System.Drawing.Point(31, 212)
    Me.ChoosePictureButton.Name = "ChoosePictureButton"
    Me.ChoosePictureButton.Size = New System.Drawing.Size(133, 40)
    Me.ChoosePictureButton.TabIndex = 117
    Me.ChoosePictureButton.Text = ""
    Me.ChoosePictureButton.UseVisualStyleBackColor = True
    '
    'OpenFileDialog
    '
    Me.OpenFileDialog.FileName = ""
    '
    'RecordEditorForm
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(495, 379)
    Me.Controls.Add(Me.StatusLabel)
    Me.Controls.Add(Me.PictureBox)
    Me.Controls.Add(Me.ChoosePictureButton)
    Me.Controls.Add(Me.KeywordLookupButton)
    Me.Controls.Add(Me.TitleLookupButton)
    Me.Controls.Add(Me.KeywordTextBox)
    Me.Controls.Add(Me.KeywordLabel)
    Me.Controls.Add(Me.TitleTextBox)
    Me.Controls.Add(Me.TitleLabel)
    Me.Controls.Add(Me.TimeBox)
    Me.Controls.Add(Me.RefreshButton)
    Me.Controls.Add(Me.NavigationPanel)
    Me.Controls.Add(Me.CloseButton)
    Me.Controls.Add(Me.SaveButton)
    Me.Controls.Add(Me.CancelButton)
    Me.Controls.Add(Me.DeleteButton)
    Me.Controls.Add(Me.AddButton)
    Me.Controls.Add(Me.DatePicker)
    Me.Controls.Add(Me.CodeLabel)
    Me.Controls.Add(Me.NoteTextBox)
    Me.Controls.Add(Me.SubjectTextBox)
    Me.Controls.Add(Me.NoteLabel)
    Me.Controls.Add(Me.SubjectLabel)
    Me.Controls.Add(Me.DateLabel)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.HelpProvider.SetHelpKeyword(Me, "")
    Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "RecordEditorForm"
    Me.HelpProvider.SetShowHelp(Me, True)
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = ""
    Me.NavigationPanel.ResumeLayout(False)
    Me.NavigationPanel.PerformLayout()
    CType(Me.DataSet, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()
  End Sub
#End Region
End Class
