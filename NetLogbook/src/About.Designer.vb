Partial Class About
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LabCopyright As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.LabCopyright = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabVersion = New System.Windows.Forms.Label
        Me.LabUSER = New System.Windows.Forms.Label
        Me.LinkLabel = New System.Windows.Forms.LinkLabel
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.LabUserType = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LabCopyright
        '
        Me.LabCopyright.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider.SetHelpKeyword(Me.LabCopyright, "netlogbook_Form_About.htm#About_LabCopyright")
        Me.HelpProvider.SetHelpNavigator(Me.LabCopyright, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabCopyright.Location = New System.Drawing.Point(352, 174)
        Me.LabCopyright.Name = "LabCopyright"
        Me.HelpProvider.SetShowHelp(Me.LabCopyright, True)
        Me.LabCopyright.Size = New System.Drawing.Size(200, 16)
        Me.LabCopyright.TabIndex = 1
        Me.LabCopyright.Text = "© 2008 "
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10000
        '
        'LabVersion
        '
        Me.LabVersion.AutoSize = True
        Me.LabVersion.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider.SetHelpKeyword(Me.LabVersion, "netlogbook_Form_About.htm#About_LabVersion")
        Me.HelpProvider.SetHelpNavigator(Me.LabVersion, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabVersion.Location = New System.Drawing.Point(337, 80)
        Me.LabVersion.Name = "LabVersion"
        Me.HelpProvider.SetShowHelp(Me.LabVersion, True)
        Me.LabVersion.Size = New System.Drawing.Size(42, 13)
        Me.LabVersion.TabIndex = 2
        Me.LabVersion.Text = "Version"
        '
        'LabUSER
        '
        Me.LabUSER.AutoSize = True
        Me.LabUSER.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider.SetHelpKeyword(Me.LabUSER, "netlogbook_Form_About.htm#About_LabUSER")
        Me.HelpProvider.SetHelpNavigator(Me.LabUSER, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabUSER.Location = New System.Drawing.Point(139, 141)
        Me.LabUSER.Name = "LabUSER"
        Me.HelpProvider.SetShowHelp(Me.LabUSER, True)
        Me.LabUSER.Size = New System.Drawing.Size(29, 13)
        Me.LabUSER.TabIndex = 3
        Me.LabUSER.Text = "User"
        '
        'LinkLabel
        '
        Me.LinkLabel.AutoSize = True
        Me.LinkLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider.SetHelpKeyword(Me.LinkLabel, "netlogbook_Form_About.htm#About_LinkLabel")
        Me.HelpProvider.SetHelpNavigator(Me.LinkLabel, System.Windows.Forms.HelpNavigator.Topic)
        Me.LinkLabel.Location = New System.Drawing.Point(352, 141)
        Me.LinkLabel.Name = "LinkLabel"
        Me.HelpProvider.SetShowHelp(Me.LinkLabel, True)
        Me.LinkLabel.Size = New System.Drawing.Size(38, 18)
        Me.LinkLabel.TabIndex = 4
        Me.LinkLabel.TabStop = True
        Me.LinkLabel.Text = "URL"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'LabUserType
        '
        Me.LabUserType.AutoSize = True
        Me.LabUserType.Location = New System.Drawing.Point(114, 174)
        Me.LabUserType.Name = "LabUserType"
        Me.LabUserType.Size = New System.Drawing.Size(56, 13)
        Me.LabUserType.TabIndex = 6
        Me.LabUserType.Text = "User Type"
        '
        'About
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(666, 286)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabUserType)
        Me.Controls.Add(Me.LinkLabel)
        Me.Controls.Add(Me.LabUSER)
        Me.Controls.Add(Me.LabVersion)
        Me.Controls.Add(Me.LabCopyright)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_About.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TransparencyKey = System.Drawing.Color.Blue
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabVersion As System.Windows.Forms.Label
    Friend WithEvents LabUSER As System.Windows.Forms.Label
    Friend WithEvents LinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents LabUserType As System.Windows.Forms.Label
End Class
