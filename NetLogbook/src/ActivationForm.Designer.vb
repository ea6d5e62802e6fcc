Partial Public NotInheritable Class ActivationForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)

    End Sub

    'Required by the Windows Form Designer
    Private ReadOnly components As System.ComponentModel.IContainer

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActivationForm))
        UserNameBox = New System.Windows.Forms.TextBox()
        BuyButton = New System.Windows.Forms.Button()
        ValidateButton = New System.Windows.Forms.Button()
        InfoTextBox = New System.Windows.Forms.RichTextBox()
        LicenseKeyBox = New System.Windows.Forms.TextBox()
        UserNameLabel = New System.Windows.Forms.Label()
        LicenseKeyLabel = New System.Windows.Forms.Label()
        StatusLabel = New System.Windows.Forms.Label()
        ContextHelp = New System.Windows.Forms.HelpProvider()
        SuspendLayout()
        ' 
        ' UserNameBox
        ' 
        UserNameBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        UserNameBox.Font = New System.Drawing.Font(StackGuard.GetString(-1286631397), 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        ContextHelp.SetHelpKeyword(UserNameBox, StackGuard.GetString(-1286687405))
        ContextHelp.SetHelpNavigator(UserNameBox, System.Windows.Forms.HelpNavigator.Topic)
        UserNameBox.Location = New System.Drawing.Point(129, 319)
        UserNameBox.Name = StackGuard.GetString(-1286686049)
        ContextHelp.SetShowHelp(UserNameBox, True)
        UserNameBox.Size = New System.Drawing.Size(233, 23)
        UserNameBox.TabIndex = 1
        ' 
        ' BuyButton
        ' 
        BuyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        BuyButton.Font = New System.Drawing.Font(StackGuard.GetString(-1286631397), 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        ContextHelp.SetHelpKeyword(BuyButton, StackGuard.GetString(-1286686035))
        ContextHelp.SetHelpNavigator(BuyButton, System.Windows.Forms.HelpNavigator.Topic)
        BuyButton.Location = New System.Drawing.Point(21, 238)
        BuyButton.Name = StackGuard.GetString(-1286685994)
        ContextHelp.SetShowHelp(BuyButton, True)
        BuyButton.Size = New System.Drawing.Size(118, 48)
        BuyButton.TabIndex = 0
        BuyButton.Text = StackGuard.GetString(-1286685979)
        ' 
        ' ValidateButton
        ' 
        ValidateButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ValidateButton.Font = New System.Drawing.Font(StackGuard.GetString(-1286631397), 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        ContextHelp.SetHelpKeyword(ValidateButton, StackGuard.GetString(-1286686195))
        ContextHelp.SetHelpNavigator(ValidateButton, System.Windows.Forms.HelpNavigator.Topic)
        ValidateButton.Location = New System.Drawing.Point(398, 329)
        ValidateButton.Name = StackGuard.GetString(-1286686131)
        ContextHelp.SetShowHelp(ValidateButton, True)
        ValidateButton.Size = New System.Drawing.Size(118, 48)
        ValidateButton.TabIndex = 3
        ValidateButton.Text = StackGuard.GetString(-1286603316)
        ' 
        ' InfoTextBox
        ' 
        InfoTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        InfoTextBox.Font = New System.Drawing.Font(StackGuard.GetString(-1286631397), 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        ContextHelp.SetHelpKeyword(InfoTextBox, StackGuard.GetString(-1286686113))
        ContextHelp.SetHelpNavigator(InfoTextBox, System.Windows.Forms.HelpNavigator.Topic)
        InfoTextBox.Location = New System.Drawing.Point(1, 2)
        InfoTextBox.Name = StackGuard.GetString(-1286685805)
        ContextHelp.SetShowHelp(InfoTextBox, True)
        InfoTextBox.Size = New System.Drawing.Size(547, 222)
        InfoTextBox.TabIndex = 6
        InfoTextBox.Text = ""
        ' 
        ' LicenseKeyBox
        ' 
        LicenseKeyBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LicenseKeyBox.Font = New System.Drawing.Font(StackGuard.GetString(-1286631397), 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        ContextHelp.SetHelpKeyword(LicenseKeyBox, StackGuard.GetString(-1286685767))
        ContextHelp.SetHelpNavigator(LicenseKeyBox, System.Windows.Forms.HelpNavigator.Topic)
        LicenseKeyBox.Location = New System.Drawing.Point(129, 348)
        LicenseKeyBox.Name = StackGuard.GetString(-1286685722)
        ContextHelp.SetShowHelp(LicenseKeyBox, True)
        LicenseKeyBox.Size = New System.Drawing.Size(233, 23)
        LicenseKeyBox.TabIndex = 2
        ' 
        ' UserNameLabel
        ' 
        UserNameLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        UserNameLabel.AutoSize = True
        UserNameLabel.Font = New System.Drawing.Font(StackGuard.GetString(-1286631397), 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        ContextHelp.SetHelpKeyword(UserNameLabel, StackGuard.GetString(-1286685943))
        ContextHelp.SetHelpNavigator(UserNameLabel, System.Windows.Forms.HelpNavigator.Topic)
        UserNameLabel.Location = New System.Drawing.Point(27, 322)
        UserNameLabel.Name = StackGuard.GetString(-1286664106)
        ContextHelp.SetShowHelp(UserNameLabel, True)
        UserNameLabel.Size = New System.Drawing.Size(71, 16)
        UserNameLabel.TabIndex = 8
        UserNameLabel.Text = StackGuard.GetString(-1286638979)
        ' 
        ' LicenseKeyLabel
        ' 
        LicenseKeyLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        LicenseKeyLabel.AutoSize = True
        LicenseKeyLabel.Font = New System.Drawing.Font(StackGuard.GetString(-1286631397), 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        ContextHelp.SetHelpKeyword(LicenseKeyLabel, StackGuard.GetString(-1286685902))
        ContextHelp.SetHelpNavigator(LicenseKeyLabel, System.Windows.Forms.HelpNavigator.Topic)
        LicenseKeyLabel.Location = New System.Drawing.Point(27, 355)
        LicenseKeyLabel.Name = StackGuard.GetString(-1286663798)
        ContextHelp.SetShowHelp(LicenseKeyLabel, True)
        LicenseKeyLabel.Size = New System.Drawing.Size(96, 16)
        LicenseKeyLabel.TabIndex = 9
        LicenseKeyLabel.Text = StackGuard.GetString(-1286685825)
        ' 
        ' StatusLabel
        ' 
        StatusLabel.AutoSize = True
        ContextHelp.SetHelpKeyword(StatusLabel, StackGuard.GetString(-1286686587))
        ContextHelp.SetHelpNavigator(StatusLabel, System.Windows.Forms.HelpNavigator.Topic)
        StatusLabel.Location = New System.Drawing.Point(193, 257)
        StatusLabel.Name = StackGuard.GetString(-1286686525)
        ContextHelp.SetShowHelp(StatusLabel, True)
        StatusLabel.Size = New System.Drawing.Size(0, 13)
        StatusLabel.TabIndex = 10
        ' 
        ' ContextHelp
        ' 
        ContextHelp.HelpNamespace = StackGuard.GetString(-1286663387)
        ' 
        ' ActivationForm
        ' 
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        ClientSize = New System.Drawing.Size(549, 405)
        Controls.Add(StatusLabel)
        Controls.Add(LicenseKeyLabel)
        Controls.Add(UserNameLabel)
        Controls.Add(LicenseKeyBox)
        Controls.Add(InfoTextBox)
        Controls.Add(UserNameBox)
        Controls.Add(ValidateButton)
        Controls.Add(BuyButton)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        ContextHelp.SetHelpKeyword(Me, StackGuard.GetString(-1286686509))
        ContextHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Icon = CType(resources.GetObject(StackGuard.GetString(-1286666073)), System.Drawing.Icon)
        MaximizeBox = False
        MinimumSize = New System.Drawing.Size(555, 430)
        Name = StackGuard.GetString(-1286661377)
        ContextHelp.SetShowHelp(Me, True)
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = StackGuard.GetString(-1286661377)
        TopMost = True
        ResumeLayout(False)
        PerformLayout()

    End Sub
    Friend WithEvents BuyButton As System.Windows.Forms.Button
    Friend WithEvents ValidateButton As System.Windows.Forms.Button
    Friend WithEvents InfoTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents LicenseKeyBox As System.Windows.Forms.TextBox
    Friend WithEvents UserNameLabel As System.Windows.Forms.Label
    Friend WithEvents LicenseKeyLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents ContextHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents UserNameBox As System.Windows.Forms.TextBox
#End Region

End Class
