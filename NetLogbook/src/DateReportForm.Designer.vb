<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial NotInheritable Class DateReportForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider

    Friend WithEvents ChoiceGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OptionTwo As System.Windows.Forms.RadioButton
    Friend WithEvents OptionOne As System.Windows.Forms.RadioButton
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents ReportBox As System.Windows.Forms.RichTextBox
    Private ReadOnly components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DateReportForm))
        Me.ChoiceGroup = New System.Windows.Forms.GroupBox()
        Me.OptionTwo = New System.Windows.Forms.RadioButton()
        Me.OptionOne = New System.Windows.Forms.RadioButton()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.ReportBox = New System.Windows.Forms.RichTextBox()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.ChoiceGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.ChoiceGroup.Controls.Add(Me.OptionTwo)
        Me.ChoiceGroup.Controls.Add(Me.OptionOne)
        Me.HelpProvider.SetHelpKeyword(Me.ChoiceGroup, "Flown_legs_type.htm")
        Me.HelpProvider.SetHelpNavigator(Me.ChoiceGroup, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChoiceGroup.Location = New System.Drawing.Point(12, 8)
        Me.ChoiceGroup.Name = "GroupBox2"
        Me.HelpProvider.SetShowHelp(Me.ChoiceGroup, True)
        Me.ChoiceGroup.Size = New System.Drawing.Size(128, 80)
        Me.ChoiceGroup.TabIndex = 0
        Me.ChoiceGroup.TabStop = False
        '
        'RadioButton2
        '
        Me.HelpProvider.SetHelpKeyword(Me.OptionTwo, "Manual_legs.htm")
        Me.HelpProvider.SetHelpNavigator(Me.OptionTwo, System.Windows.Forms.HelpNavigator.Topic)
        Me.OptionTwo.Location = New System.Drawing.Point(16, 48)
        Me.OptionTwo.Name = "RadioButton2"
        Me.HelpProvider.SetShowHelp(Me.OptionTwo, True)
        Me.OptionTwo.Size = New System.Drawing.Size(104, 24)
        Me.OptionTwo.TabIndex = 1
        Me.OptionTwo.Text = "Manual legs"
        '
        'RadioButton1
        '
        Me.OptionOne.Checked = True
        Me.HelpProvider.SetHelpKeyword(Me.OptionOne, "Automatic_legs.htm")
        Me.HelpProvider.SetHelpNavigator(Me.OptionOne, System.Windows.Forms.HelpNavigator.Topic)
        Me.OptionOne.Location = New System.Drawing.Point(16, 16)
        Me.OptionOne.Name = "RadioButton1"
        Me.HelpProvider.SetShowHelp(Me.OptionOne, True)
        Me.OptionOne.Size = New System.Drawing.Size(104, 24)
        Me.OptionOne.TabIndex = 0
        Me.OptionOne.TabStop = True
        Me.OptionOne.Text = "Automatic legs"
        '
        'Button1
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.CloseButton, "Ok_button_on_Flown_Legs_form.htm")
        Me.HelpProvider.SetHelpNavigator(Me.CloseButton, System.Windows.Forms.HelpNavigator.Topic)
        Me.CloseButton.Location = New System.Drawing.Point(276, 16)
        Me.CloseButton.Name = "Button1"
        Me.HelpProvider.SetShowHelp(Me.CloseButton, True)
        Me.CloseButton.Size = New System.Drawing.Size(92, 32)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.Text = "Ok"
        '
        'RichTextBox1
        '
        Me.ReportBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReportBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider.SetHelpKeyword(Me.ReportBox, "Text_box_in_Flown_Legs_form.htm")
        Me.HelpProvider.SetHelpNavigator(Me.ReportBox, System.Windows.Forms.HelpNavigator.Topic)
        Me.ReportBox.Location = New System.Drawing.Point(12, 104)
        Me.ReportBox.Name = "RichTextBox1"
        Me.ReportBox.ReadOnly = True
        Me.HelpProvider.SetShowHelp(Me.ReportBox, True)
        Me.ReportBox.Size = New System.Drawing.Size(364, 60)
        Me.ReportBox.TabIndex = 2
        Me.ReportBox.Text = ""
        '
        '_HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift_ELog.chm"
        '
        'FlownLegsForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(392, 173)
        Me.Controls.Add(Me.ReportBox)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.ChoiceGroup)
        Me.HelpProvider.SetHelpKeyword(Me, "Flown_Legs_form.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(400, 200)
        Me.Name = "FlownLegsForm"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Flown Legs"
        Me.ChoiceGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
