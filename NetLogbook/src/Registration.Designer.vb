<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Registration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButReg As System.Windows.Forms.Button
    Friend WithEvents ButValidate As System.Windows.Forms.Button
    Friend WithEvents rtbInstructions As System.Windows.Forms.RichTextBox
    Friend WithEvents txtActCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabResult As System.Windows.Forms.Label
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Registration))
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.ButReg = New System.Windows.Forms.Button()
        Me.ButValidate = New System.Windows.Forms.Button()
        Me.rtbInstructions = New System.Windows.Forms.RichTextBox()
        Me.txtActCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabResult = New System.Windows.Forms.Label()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider.SetHelpKeyword(Me.txtName, "netlogbook_Form_Registration.htm#Registration_txtName")
        Me.HelpProvider.SetHelpNavigator(Me.txtName, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtName.Location = New System.Drawing.Point(129, 319)
        Me.txtName.Name = "txtName"
        Me.HelpProvider.SetShowHelp(Me.txtName, True)
        Me.txtName.Size = New System.Drawing.Size(233, 23)
        Me.txtName.TabIndex = 1
        '
        'ButReg
        '
        Me.ButReg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButReg.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider.SetHelpKeyword(Me.ButReg, "netlogbook_Form_Registration.htm#Registration_ButReg")
        Me.HelpProvider.SetHelpNavigator(Me.ButReg, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButReg.Location = New System.Drawing.Point(21, 238)
        Me.ButReg.Name = "ButReg"
        Me.HelpProvider.SetShowHelp(Me.ButReg, True)
        Me.ButReg.Size = New System.Drawing.Size(118, 48)
        Me.ButReg.TabIndex = 0
        Me.ButReg.Text = "Registration Page"
        '
        'ButValidate
        '
        Me.ButValidate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButValidate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider.SetHelpKeyword(Me.ButValidate, "netlogbook_Form_Registration.htm#Registration_ButValidate")
        Me.HelpProvider.SetHelpNavigator(Me.ButValidate, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButValidate.Location = New System.Drawing.Point(398, 329)
        Me.ButValidate.Name = "ButValidate"
        Me.HelpProvider.SetShowHelp(Me.ButValidate, True)
        Me.ButValidate.Size = New System.Drawing.Size(118, 48)
        Me.ButValidate.TabIndex = 3
        Me.ButValidate.Text = "Validate"
        '
        'rtbInstructions
        '
        Me.rtbInstructions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbInstructions.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider.SetHelpKeyword(Me.rtbInstructions, "netlogbook_Form_Registration.htm#Registration_rtbInstructions")
        Me.HelpProvider.SetHelpNavigator(Me.rtbInstructions, System.Windows.Forms.HelpNavigator.Topic)
        Me.rtbInstructions.Location = New System.Drawing.Point(1, 2)
        Me.rtbInstructions.Name = "rtbInstructions"
        Me.HelpProvider.SetShowHelp(Me.rtbInstructions, True)
        Me.rtbInstructions.Size = New System.Drawing.Size(547, 222)
        Me.rtbInstructions.TabIndex = 6
        Me.rtbInstructions.Text = ""
        '
        'txtActCode
        '
        Me.txtActCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtActCode.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider.SetHelpKeyword(Me.txtActCode, "netlogbook_Form_Registration.htm#Registration_txtActCode")
        Me.HelpProvider.SetHelpNavigator(Me.txtActCode, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtActCode.Location = New System.Drawing.Point(129, 348)
        Me.txtActCode.Name = "txtActCode"
        Me.HelpProvider.SetShowHelp(Me.txtActCode, True)
        Me.txtActCode.Size = New System.Drawing.Size(233, 23)
        Me.txtActCode.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider.SetHelpKeyword(Me.Label1, "netlogbook_Form_Registration.htm#Registration_Label1")
        Me.HelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(27, 322)
        Me.Label1.Name = "Label1"
        Me.HelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(71, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "User Name"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider.SetHelpKeyword(Me.Label2, "netlogbook_Form_Registration.htm#Registration_Label2")
        Me.HelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(27, 355)
        Me.Label2.Name = "Label2"
        Me.HelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Activation Code"
        '
        'LabResult
        '
        Me.LabResult.AutoSize = True
        Me.HelpProvider.SetHelpKeyword(Me.LabResult, "netlogbook_Form_Registration.htm#Registration_LabResult")
        Me.HelpProvider.SetHelpNavigator(Me.LabResult, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabResult.Location = New System.Drawing.Point(193, 257)
        Me.LabResult.Name = "LabResult"
        Me.HelpProvider.SetShowHelp(Me.LabResult, True)
        Me.LabResult.Size = New System.Drawing.Size(0, 13)
        Me.LabResult.TabIndex = 10
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'Registration
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(549, 405)
        Me.Controls.Add(Me.LabResult)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtActCode)
        Me.Controls.Add(Me.rtbInstructions)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.ButValidate)
        Me.Controls.Add(Me.ButReg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_Registration.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(555, 430)
        Me.Name = "Registration"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
