<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Validate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents OpenFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButOpen As System.Windows.Forms.Button
    Friend WithEvents ButValidate As System.Windows.Forms.Button
    Friend WithEvents SBar As System.Windows.Forms.StatusBar
    Friend WithEvents PBar As System.Windows.Forms.ProgressBar
    Friend WithEvents DSairports1 As System.Data.DataSet
    Friend WithEvents TxtErrorList As System.Windows.Forms.TextBox
    Friend WithEvents LabTask As System.Windows.Forms.Label
    Friend WithEvents DsLog_Entry1 As System.Data.DataSet
    Friend WithEvents DSaircraft1 As System.Data.DataSet
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents DataTable1 As System.Data.DataTable

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Validate))
        Me.OpenFD = New System.Windows.Forms.OpenFileDialog()
        Me.ButOpen = New System.Windows.Forms.Button()
        Me.ButValidate = New System.Windows.Forms.Button()
        Me.SBar = New System.Windows.Forms.StatusBar()
        Me.PBar = New System.Windows.Forms.ProgressBar()
        Me.DSairports1 = New System.Data.DataSet()
        Me.TxtErrorList = New System.Windows.Forms.TextBox()
        Me.LabTask = New System.Windows.Forms.Label()
        Me.DsLog_Entry1 = New System.Data.DataSet()
        Me.DSaircraft1 = New System.Data.DataSet()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.DataTable1 = New System.Data.DataTable()
        Me.TimerAutoStart = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DSairports1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsLog_Entry1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSaircraft1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButOpen
        '
        Me.ButOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButOpen, "netlogbook_Form_Validate.htm#Validate_ButOpen")
        Me.HelpProvider.SetHelpNavigator(Me.ButOpen, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButOpen.Location = New System.Drawing.Point(356, 12)
        Me.ButOpen.Name = "ButOpen"
        Me.HelpProvider.SetShowHelp(Me.ButOpen, True)
        Me.ButOpen.Size = New System.Drawing.Size(96, 34)
        Me.ButOpen.TabIndex = 0
        Me.ButOpen.Text = "Choose logbook"
        '
        'ButValidate
        '
        Me.ButValidate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButValidate, "netlogbook_Form_Validate.htm#Validate_ButValidate")
        Me.HelpProvider.SetHelpNavigator(Me.ButValidate, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButValidate.Location = New System.Drawing.Point(356, 58)
        Me.ButValidate.Name = "ButValidate"
        Me.HelpProvider.SetShowHelp(Me.ButValidate, True)
        Me.ButValidate.Size = New System.Drawing.Size(96, 34)
        Me.ButValidate.TabIndex = 1
        Me.ButValidate.Text = "Validate"
        '
        'SBar
        '
        Me.SBar.Location = New System.Drawing.Point(0, 250)
        Me.SBar.Name = "SBar"
        Me.SBar.Size = New System.Drawing.Size(472, 22)
        Me.SBar.TabIndex = 2
        '
        'PBar
        '
        Me.PBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.PBar, "netlogbook_Form_Validate.htm#Validate_PBar")
        Me.HelpProvider.SetHelpNavigator(Me.PBar, System.Windows.Forms.HelpNavigator.Topic)
        Me.PBar.Location = New System.Drawing.Point(4, 211)
        Me.PBar.Name = "PBar"
        Me.HelpProvider.SetShowHelp(Me.PBar, True)
        Me.PBar.Size = New System.Drawing.Size(464, 28)
        Me.PBar.TabIndex = 3
        Me.PBar.Visible = False
        '
        'DSairports1
        '
        Me.DSairports1.DataSetName = "NewDataSet"
        '
        'TxtErrorList
        '
        Me.TxtErrorList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.TxtErrorList, "netlogbook_Form_Validate.htm#Validate_TxtErrorList")
        Me.HelpProvider.SetHelpNavigator(Me.TxtErrorList, System.Windows.Forms.HelpNavigator.Topic)
        Me.TxtErrorList.Location = New System.Drawing.Point(4, 12)
        Me.TxtErrorList.Multiline = True
        Me.TxtErrorList.Name = "TxtErrorList"
        Me.TxtErrorList.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.HelpProvider.SetShowHelp(Me.TxtErrorList, True)
        Me.TxtErrorList.Size = New System.Drawing.Size(335, 164)
        Me.TxtErrorList.TabIndex = 6
        '
        'LabTask
        '
        Me.LabTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.LabTask, "netlogbook_Form_Validate.htm#Validate_LabTask")
        Me.HelpProvider.SetHelpNavigator(Me.LabTask, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabTask.Location = New System.Drawing.Point(1, 192)
        Me.LabTask.Name = "LabTask"
        Me.HelpProvider.SetShowHelp(Me.LabTask, True)
        Me.LabTask.Size = New System.Drawing.Size(172, 16)
        Me.LabTask.TabIndex = 7
        '
        'DsLog_Entry1
        '
        Me.DsLog_Entry1.DataSetName = "NewDataSet"
        '
        'DSaircraft1
        '
        Me.DSaircraft1.DataSetName = "NewDataSet"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'DataTable1
        '
        Me.DataTable1.TableName = "Table1"
        '
        'Validate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(472, 272)
        Me.Controls.Add(Me.TxtErrorList)
        Me.Controls.Add(Me.ButOpen)
        Me.Controls.Add(Me.ButValidate)
        Me.Controls.Add(Me.LabTask)
        Me.Controls.Add(Me.PBar)
        Me.Controls.Add(Me.SBar)
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_Validate.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(352, 288)
        Me.Name = "Validate"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Validate"
        CType(Me.DSairports1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsLog_Entry1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSaircraft1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TimerAutoStart As System.Windows.Forms.Timer
End Class
