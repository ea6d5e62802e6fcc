<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintPageSetup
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PicPaper = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadLandscape = New System.Windows.Forms.RadioButton()
        Me.RadPortrait = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Margins = New System.Windows.Forms.TabPage()
        Me.TextGutter = New System.Windows.Forms.NumericUpDown()
        Me.TextRight = New System.Windows.Forms.NumericUpDown()
        Me.TextLeft = New System.Windows.Forms.NumericUpDown()
        Me.TextBottom = New System.Windows.Forms.NumericUpDown()
        Me.TextTop = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Paper = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ChkBW = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.ChkPause = New System.Windows.Forms.CheckBox()
        CType(Me.PicPaper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Margins.SuspendLayout()
        CType(Me.TextGutter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Paper.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicPaper
        '
        Me.PicPaper.BackColor = System.Drawing.Color.Transparent
        Me.HelpProvider.SetHelpKeyword(Me.PicPaper, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_PicPaper")
        Me.HelpProvider.SetHelpNavigator(Me.PicPaper, System.Windows.Forms.HelpNavigator.Topic)
        Me.PicPaper.Location = New System.Drawing.Point(336, 48)
        Me.PicPaper.Name = "PicPaper"
        Me.HelpProvider.SetShowHelp(Me.PicPaper, True)
        Me.PicPaper.Size = New System.Drawing.Size(176, 160)
        Me.PicPaper.TabIndex = 1
        Me.PicPaper.TabStop = False
        '
        'Label1
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label1, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_Label1")
        Me.HelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.HelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Size:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HelpProvider.SetHelpKeyword(Me.ComboBox1, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_ComboBox1")
        Me.HelpProvider.SetHelpNavigator(Me.ComboBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.ComboBox1.Location = New System.Drawing.Point(72, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.HelpProvider.SetShowHelp(Me.ComboBox1, True)
        Me.ComboBox1.Size = New System.Drawing.Size(192, 21)
        Me.ComboBox1.TabIndex = 1
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HelpProvider.SetHelpKeyword(Me.ComboBox2, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_ComboBox2")
        Me.HelpProvider.SetHelpNavigator(Me.ComboBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.ComboBox2.Location = New System.Drawing.Point(72, 48)
        Me.ComboBox2.Name = "ComboBox2"
        Me.HelpProvider.SetShowHelp(Me.ComboBox2, True)
        Me.ComboBox2.Size = New System.Drawing.Size(192, 21)
        Me.ComboBox2.TabIndex = 3
        '
        'Label2
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label2, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_Label2")
        Me.HelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.HelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Source:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadLandscape)
        Me.GroupBox2.Controls.Add(Me.RadPortrait)
        Me.HelpProvider.SetHelpKeyword(Me.GroupBox2, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_GroupBox2")
        Me.HelpProvider.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.HelpProvider.SetShowHelp(Me.GroupBox2, True)
        Me.GroupBox2.Size = New System.Drawing.Size(100, 100)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Orientation"
        '
        'RadLandscape
        '
        Me.HelpProvider.SetHelpKeyword(Me.RadLandscape, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_RadLandscape")
        Me.HelpProvider.SetHelpNavigator(Me.RadLandscape, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadLandscape.Location = New System.Drawing.Point(10, 64)
        Me.RadLandscape.Name = "RadLandscape"
        Me.HelpProvider.SetShowHelp(Me.RadLandscape, True)
        Me.RadLandscape.Size = New System.Drawing.Size(80, 16)
        Me.RadLandscape.TabIndex = 1
        Me.RadLandscape.Text = "Landscape"
        '
        'RadPortrait
        '
        Me.HelpProvider.SetHelpKeyword(Me.RadPortrait, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_RadPortrait")
        Me.HelpProvider.SetHelpNavigator(Me.RadPortrait, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadPortrait.Location = New System.Drawing.Point(10, 28)
        Me.RadPortrait.Name = "RadPortrait"
        Me.HelpProvider.SetShowHelp(Me.RadPortrait, True)
        Me.RadPortrait.Size = New System.Drawing.Size(80, 16)
        Me.RadPortrait.TabIndex = 0
        Me.RadPortrait.Text = "Portrait"
        '
        'Label3
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label3, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_Label3")
        Me.HelpProvider.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(24, 79)
        Me.Label3.Name = "Label3"
        Me.HelpProvider.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(28, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Left:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label4, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_Label4")
        Me.HelpProvider.SetHelpNavigator(Me.Label4, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label4.Location = New System.Drawing.Point(24, 111)
        Me.Label4.Name = "Label4"
        Me.HelpProvider.SetShowHelp(Me.Label4, True)
        Me.Label4.Size = New System.Drawing.Size(40, 20)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Right:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label5, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_Label5")
        Me.HelpProvider.SetHelpNavigator(Me.Label5, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label5.Location = New System.Drawing.Point(24, 15)
        Me.Label5.Name = "Label5"
        Me.HelpProvider.SetShowHelp(Me.Label5, True)
        Me.Label5.Size = New System.Drawing.Size(40, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Top:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label6, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_Label6")
        Me.HelpProvider.SetHelpNavigator(Me.Label6, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label6.Location = New System.Drawing.Point(24, 47)
        Me.Label6.Name = "Label6"
        Me.HelpProvider.SetShowHelp(Me.Label6, True)
        Me.Label6.Size = New System.Drawing.Size(44, 20)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Bottom:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HelpProvider.SetHelpKeyword(Me.ComboBox3, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_ComboBox3")
        Me.HelpProvider.SetHelpNavigator(Me.ComboBox3, System.Windows.Forms.HelpNavigator.Topic)
        Me.ComboBox3.Location = New System.Drawing.Point(72, 260)
        Me.ComboBox3.Name = "ComboBox3"
        Me.HelpProvider.SetShowHelp(Me.ComboBox3, True)
        Me.ComboBox3.Size = New System.Drawing.Size(268, 21)
        Me.ComboBox3.TabIndex = 6
        '
        'Label7
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label7, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_Label7")
        Me.HelpProvider.SetHelpNavigator(Me.Label7, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label7.Location = New System.Drawing.Point(16, 264)
        Me.Label7.Name = "Label7"
        Me.HelpProvider.SetShowHelp(Me.Label7, True)
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Printer:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButOK
        '
        Me.HelpProvider.SetHelpKeyword(Me.ButOK, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_ButOK")
        Me.HelpProvider.SetHelpNavigator(Me.ButOK, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButOK.Location = New System.Drawing.Point(364, 252)
        Me.ButOK.Name = "ButOK"
        Me.HelpProvider.SetShowHelp(Me.ButOK, True)
        Me.ButOK.Size = New System.Drawing.Size(72, 28)
        Me.ButOK.TabIndex = 7
        Me.ButOK.Text = "OK"
        '
        'ButCancel
        '
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.ButCancel, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_ButCancel")
        Me.HelpProvider.SetHelpNavigator(Me.ButCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButCancel.Location = New System.Drawing.Point(448, 252)
        Me.ButCancel.Name = "ButCancel"
        Me.HelpProvider.SetShowHelp(Me.ButCancel, True)
        Me.ButCancel.Size = New System.Drawing.Size(72, 28)
        Me.ButCancel.TabIndex = 8
        Me.ButCancel.Text = "Cancel"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Margins)
        Me.TabControl1.Controls.Add(Me.Paper)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.HelpProvider.SetHelpKeyword(Me.TabControl1, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_TabControl1")
        Me.HelpProvider.SetHelpNavigator(Me.TabControl1, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabControl1.Location = New System.Drawing.Point(16, 20)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider.SetShowHelp(Me.TabControl1, True)
        Me.TabControl1.Size = New System.Drawing.Size(288, 224)
        Me.TabControl1.TabIndex = 9
        '
        'Margins
        '
        Me.Margins.Controls.Add(Me.TextGutter)
        Me.Margins.Controls.Add(Me.TextRight)
        Me.Margins.Controls.Add(Me.TextLeft)
        Me.Margins.Controls.Add(Me.TextBottom)
        Me.Margins.Controls.Add(Me.TextTop)
        Me.Margins.Controls.Add(Me.Label8)
        Me.Margins.Controls.Add(Me.Label5)
        Me.Margins.Controls.Add(Me.Label6)
        Me.Margins.Controls.Add(Me.Label3)
        Me.Margins.Controls.Add(Me.Label4)
        Me.HelpProvider.SetHelpKeyword(Me.Margins, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_Margins_0")
        Me.HelpProvider.SetHelpNavigator(Me.Margins, System.Windows.Forms.HelpNavigator.Topic)
        Me.Margins.Location = New System.Drawing.Point(4, 22)
        Me.Margins.Name = "Margins"
        Me.HelpProvider.SetShowHelp(Me.Margins, True)
        Me.Margins.Size = New System.Drawing.Size(280, 198)
        Me.Margins.TabIndex = 0
        Me.Margins.Text = "Margins"
        '
        'TextGutter
        '
        Me.TextGutter.Location = New System.Drawing.Point(76, 143)
        Me.TextGutter.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.TextGutter.Name = "TextGutter"
        Me.TextGutter.Size = New System.Drawing.Size(59, 20)
        Me.TextGutter.TabIndex = 14
        '
        'TextRight
        '
        Me.TextRight.Location = New System.Drawing.Point(76, 111)
        Me.TextRight.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.TextRight.Name = "TextRight"
        Me.TextRight.Size = New System.Drawing.Size(59, 20)
        Me.TextRight.TabIndex = 13
        '
        'TextLeft
        '
        Me.TextLeft.Location = New System.Drawing.Point(76, 79)
        Me.TextLeft.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.TextLeft.Name = "TextLeft"
        Me.TextLeft.Size = New System.Drawing.Size(59, 20)
        Me.TextLeft.TabIndex = 12
        '
        'TextBottom
        '
        Me.TextBottom.Location = New System.Drawing.Point(76, 47)
        Me.TextBottom.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.TextBottom.Name = "TextBottom"
        Me.TextBottom.Size = New System.Drawing.Size(59, 20)
        Me.TextBottom.TabIndex = 11
        '
        'TextTop
        '
        Me.TextTop.Location = New System.Drawing.Point(76, 15)
        Me.TextTop.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.TextTop.Name = "TextTop"
        Me.TextTop.Size = New System.Drawing.Size(59, 20)
        Me.TextTop.TabIndex = 10
        '
        'Label8
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label8, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_Label8")
        Me.HelpProvider.SetHelpNavigator(Me.Label8, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label8.Location = New System.Drawing.Point(24, 143)
        Me.Label8.Name = "Label8"
        Me.HelpProvider.SetShowHelp(Me.Label8, True)
        Me.Label8.Size = New System.Drawing.Size(40, 20)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Gutter:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Paper
        '
        Me.Paper.Controls.Add(Me.Label1)
        Me.Paper.Controls.Add(Me.ComboBox2)
        Me.Paper.Controls.Add(Me.Label2)
        Me.Paper.Controls.Add(Me.ComboBox1)
        Me.Paper.Controls.Add(Me.GroupBox2)
        Me.HelpProvider.SetHelpKeyword(Me.Paper, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_Paper_1")
        Me.HelpProvider.SetHelpNavigator(Me.Paper, System.Windows.Forms.HelpNavigator.Topic)
        Me.Paper.Location = New System.Drawing.Point(4, 22)
        Me.Paper.Name = "Paper"
        Me.HelpProvider.SetShowHelp(Me.Paper, True)
        Me.Paper.Size = New System.Drawing.Size(280, 198)
        Me.Paper.TabIndex = 1
        Me.Paper.Text = "Paper"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ChkPause)
        Me.TabPage1.Controls.Add(Me.ChkBW)
        Me.HelpProvider.SetHelpKeyword(Me.TabPage1, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_TabPage1_2")
        Me.HelpProvider.SetHelpNavigator(Me.TabPage1, System.Windows.Forms.HelpNavigator.Topic)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider.SetShowHelp(Me.TabPage1, True)
        Me.TabPage1.Size = New System.Drawing.Size(280, 198)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Options"
        '
        'ChkBW
        '
        Me.HelpProvider.SetHelpKeyword(Me.ChkBW, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_ChkBW")
        Me.HelpProvider.SetHelpNavigator(Me.ChkBW, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkBW.Location = New System.Drawing.Point(20, 24)
        Me.ChkBW.Name = "ChkBW"
        Me.HelpProvider.SetShowHelp(Me.ChkBW, True)
        Me.ChkBW.Size = New System.Drawing.Size(192, 20)
        Me.ChkBW.TabIndex = 0
        Me.ChkBW.Text = "Print in Black and White"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'ChkPause
        '
        Me.HelpProvider.SetHelpKeyword(Me.ChkPause, "netlogbook_Form_PrintPageSetup.htm#PrintPageSetup_ChkBW")
        Me.HelpProvider.SetHelpNavigator(Me.ChkPause, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPause.Location = New System.Drawing.Point(20, 50)
        Me.ChkPause.Name = "ChkPause"
        Me.HelpProvider.SetShowHelp(Me.ChkPause, True)
        Me.ChkPause.Size = New System.Drawing.Size(192, 20)
        Me.ChkPause.TabIndex = 1
        Me.ChkPause.Text = "Pause Between Pages"
        '
        'PrintPageSetup
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(526, 291)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PicPaper)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_PrintPageSetup.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PrintPageSetup"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Page Setup"
        CType(Me.PicPaper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Margins.ResumeLayout(False)
        CType(Me.TextGutter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Paper.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Margins As System.Windows.Forms.TabPage
    Friend WithEvents Paper As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PicPaper As System.Windows.Forms.PictureBox
    Friend WithEvents RadPortrait As System.Windows.Forms.RadioButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RadLandscape As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents TextTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextGutter As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextRight As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBottom As System.Windows.Forms.NumericUpDown
    Friend WithEvents ChkPause As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBW As System.Windows.Forms.CheckBox
End Class
