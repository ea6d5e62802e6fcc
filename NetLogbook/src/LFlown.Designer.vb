<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LFlown
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadType As System.Windows.Forms.RadioButton
    Friend WithEvents RadReg As System.Windows.Forms.RadioButton
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents RtxtLFlown As System.Windows.Forms.RichTextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LFlown))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadReg = New System.Windows.Forms.RadioButton
        Me.RadType = New System.Windows.Forms.RadioButton
        Me.ButClose = New System.Windows.Forms.Button
        Me.RtxtLFlown = New System.Windows.Forms.RichTextBox
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadReg)
        Me.GroupBox1.Controls.Add(Me.RadType)
        Me.HelpProvider.SetHelpKeyword(Me.GroupBox1, "netlogbook_Form_LFlown.htm#LFlown_GroupBox1")
        Me.HelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(128, 80)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'RadReg
        '
        Me.HelpProvider.SetHelpKeyword(Me.RadReg, "netlogbook_Form_LFlown.htm#LFlown_RadReg")
        Me.HelpProvider.SetHelpNavigator(Me.RadReg, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadReg.Location = New System.Drawing.Point(16, 48)
        Me.RadReg.Name = "RadReg"
        Me.HelpProvider.SetShowHelp(Me.RadReg, True)
        Me.RadReg.Size = New System.Drawing.Size(104, 24)
        Me.RadReg.TabIndex = 1
        Me.RadReg.Text = "By Registration"
        '
        'RadType
        '
        Me.RadType.Checked = True
        Me.HelpProvider.SetHelpKeyword(Me.RadType, "netlogbook_Form_LFlown.htm#LFlown_RadType")
        Me.HelpProvider.SetHelpNavigator(Me.RadType, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadType.Location = New System.Drawing.Point(16, 16)
        Me.RadType.Name = "RadType"
        Me.HelpProvider.SetShowHelp(Me.RadType, True)
        Me.RadType.Size = New System.Drawing.Size(104, 24)
        Me.RadType.TabIndex = 0
        Me.RadType.TabStop = True
        Me.RadType.Text = "By Type"
        '
        'ButClose
        '
        Me.ButClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.ButClose, "netlogbook_Form_LFlown.htm#LFlown_ButClose")
        Me.HelpProvider.SetHelpNavigator(Me.ButClose, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButClose.Location = New System.Drawing.Point(276, 16)
        Me.ButClose.Name = "ButClose"
        Me.HelpProvider.SetShowHelp(Me.ButClose, True)
        Me.ButClose.Size = New System.Drawing.Size(92, 32)
        Me.ButClose.TabIndex = 1
        Me.ButClose.Text = "&Close"
        '
        'RtxtLFlown
        '
        Me.RtxtLFlown.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.RtxtLFlown, "netlogbook_Form_LFlown.htm#LFlown_RtxtLFlown")
        Me.HelpProvider.SetHelpNavigator(Me.RtxtLFlown, System.Windows.Forms.HelpNavigator.Topic)
        Me.RtxtLFlown.Location = New System.Drawing.Point(12, 104)
        Me.RtxtLFlown.Name = "RtxtLFlown"
        Me.RtxtLFlown.ReadOnly = True
        Me.HelpProvider.SetShowHelp(Me.RtxtLFlown, True)
        Me.RtxtLFlown.Size = New System.Drawing.Size(364, 60)
        Me.RtxtLFlown.TabIndex = 2
        Me.RtxtLFlown.Text = ""
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'LFlown
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ButClose
        Me.ClientSize = New System.Drawing.Size(392, 173)
        Me.Controls.Add(Me.RtxtLFlown)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_LFlown.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(400, 200)
        Me.Name = "LFlown"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Last Flown"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
