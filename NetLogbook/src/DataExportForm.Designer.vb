Imports System.ComponentModel

Partial Public NotInheritable Class DataExportForm
	Inherits System.Windows.Forms.Form
	'Requerido por el diseñador de Windows Forms
	Private ReadOnly Components As IContainer
    Friend WithEvents SaveDialog As SaveFileDialog
    Friend WithEvents MainDataSet As DataSet
    Friend WithEvents ImportProgress As ProgressBar
    Friend WithEvents OpenDialog As OpenFileDialog
    Friend WithEvents ButtonTab7 As Button
    Friend WithEvents ButtonTab1 As Button
    Friend WithEvents ButtonTab4 As Button
	Friend WithEvents BackupDataSet As DataSet
	Friend WithEvents ArchiveDataSet As DataSet
	Friend WithEvents StatusLabel As Label
    Friend WithEvents ButtonTab3 As Button
    Friend WithEvents ButtonTab6 As Button
    Friend WithEvents ButtonTab5 As Button
    Friend WithEvents RecordsGrid As DataGridView
    Friend WithEvents ButtonTab8 As Button
    Friend WithEvents ButtonTab0 As Button
    Friend WithEvents ButtonTab2 As Button
    Friend WithEvents ContextHelp As HelpProvider
    Private _initialDirectory As String
    Private MainAdapter As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662242))
    Private ArchiveAdapter As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662242))
    Private BackupAdapter As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662242))
    Private CachedValue4 As Object
    Private CachedValue5 As Object
    Private CachedValue6 As Object
    Private CachedValue7 As Object
    Private CachedValue8 As Object
    Private CachedValue9 As Object
    Private LookupDataReader As Object
    Private ReadOnly GetSaveDialog As Func(Of SaveFileDialog) = Function() SaveDialog
    Private ReadOnly GetImportProgress As Func(Of ProgressBar) = Function() ImportProgress
    Private ReadOnly GetStatusLabel As Func(Of Label) = Function() StatusLabel
    Private ReadOnly GetOpenDialog As Func(Of OpenFileDialog) = Function() OpenDialog
    Private ReadOnly GetMainDataSet As Func(Of DataSet) = Function() MainDataSet
    Private ReadOnly GetBackupDataSet As Func(Of DataSet) = Function() BackupDataSet
    Private ReadOnly GetArchiveDataSet As Func(Of DataSet) = Function() ArchiveDataSet
    Private ReadOnly GetRecordsGrid As Func(Of DataGridView) = Function() RecordsGrid
    Private ReadOnly GetButtonTab2 As Func(Of Button) = Function() ButtonTab2
    Private ReadOnly GetButtonTab3 As Func(Of Button) = Function() ButtonTab3
    Private ReadOnly GetButtonTab4 As Func(Of Button) = Function() ButtonTab4
    Private ReadOnly GetButtonTab5 As Func(Of Button) = Function() ButtonTab5
    Private ReadOnly GetButtonTab6 As Func(Of Button) = Function() ButtonTab6
    Private ReadOnly GetButtonTab7 As Func(Of Button) = Function() ButtonTab7
    Private ReadOnly SetMainDataSet As Action(Of DataSet) = Sub(value) MainDataSet = value
    Private ReadOnly SetBackupDataSet As Action(Of DataSet) = Sub(value) BackupDataSet = value
    Private ReadOnly SetArchiveDataSet As Action(Of DataSet) = Sub(value) ArchiveDataSet = value
    Private ReadOnly LookupCommand As Object = AppHelpers.HostAssembly.CreateInstance(StackGuard.cr(-1286662555))

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            Components?.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(DataExportForm))
        Me.ButtonTab1 = New Button()
        Me.SaveDialog = New SaveFileDialog()
        Me.ButtonTab4 = New Button()
        Me.MainDataSet = New DataSet()
        Me.ImportProgress = New ProgressBar()
        Me.ButtonTab7 = New Button()
        Me.OpenDialog = New OpenFileDialog()
        Me.BackupDataSet = New DataSet()
        Me.ArchiveDataSet = New DataSet()
        Me.ContextHelp = New HelpProvider()
        Me.ButtonTab3 = New Button()
        Me.ButtonTab6 = New Button()
        Me.ButtonTab5 = New Button()
        Me.ButtonTab8 = New Button()
        Me.ButtonTab0 = New Button()
        Me.ButtonTab2 = New Button()
        Me.StatusLabel = New Label()
        Me.RecordsGrid = New DataGridView()
        DirectCast(Me.MainDataSet, ISupportInitialize).BeginInit()
        DirectCast(Me.BackupDataSet, ISupportInitialize).BeginInit()
        DirectCast(Me.ArchiveDataSet, ISupportInitialize).BeginInit()
        DirectCast(Me.RecordsGrid, ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonTab1
        '
        Me.ButtonTab1.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.ContextHelp.SetHelpKeyword(Me.ButtonTab1, StackGuard.cr(-1286622603))
        Me.ContextHelp.SetHelpNavigator(Me.ButtonTab1, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonTab1.Location = New System.Drawing.Point(251, 45)
        Me.ButtonTab1.Name = StackGuard.cr(-1286622261)
        Me.ContextHelp.SetShowHelp(Me.ButtonTab1, True)
        Me.ButtonTab1.Size = New System.Drawing.Size(108, 32)
        Me.ButtonTab1.TabIndex = 1
        Me.ButtonTab1.Text = StackGuard.cr(-1286622243)
        '
        'ButtonTab4
        '
        Me.ButtonTab4.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.ContextHelp.SetHelpKeyword(Me.ButtonTab4, StackGuard.cr(-1286622238))
        Me.ContextHelp.SetHelpNavigator(Me.ButtonTab4, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonTab4.Location = New System.Drawing.Point(251, 175)
        Me.ButtonTab4.Name = StackGuard.cr(-1286622405)
        Me.ContextHelp.SetShowHelp(Me.ButtonTab4, True)
        Me.ButtonTab4.Size = New System.Drawing.Size(108, 32)
        Me.ButtonTab4.TabIndex = 4
        Me.ButtonTab4.Text = StackGuard.cr(-1286622388)
        '
        'MainDataSet
        '
        Me.MainDataSet.DataSetName = StackGuard.cr(-1286663842)
        '
        'ImportProgress
        '
        Me.ImportProgress.Anchor = (CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.ContextHelp.SetHelpKeyword(Me.ImportProgress, StackGuard.cr(-1286622384))
        Me.ContextHelp.SetHelpNavigator(Me.ImportProgress, System.Windows.Forms.HelpNavigator.Topic)
        Me.ImportProgress.Location = New System.Drawing.Point(12, 388)
        Me.ImportProgress.Name = StackGuard.cr(-1286623074)
        Me.ContextHelp.SetShowHelp(Me.ImportProgress, True)
        Me.ImportProgress.Size = New System.Drawing.Size(370, 23)
        Me.ImportProgress.TabIndex = 9
        Me.ImportProgress.Visible = False
        '
        'ButtonTab7
        '
        Me.ButtonTab7.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.ContextHelp.SetHelpKeyword(Me.ButtonTab7, StackGuard.cr(-1286623064))
        Me.ContextHelp.SetHelpNavigator(Me.ButtonTab7, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonTab7.Location = New System.Drawing.Point(251, 303)
        Me.ButtonTab7.Name = StackGuard.cr(-1286623007)
        Me.ContextHelp.SetShowHelp(Me.ButtonTab7, True)
        Me.ButtonTab7.Size = New System.Drawing.Size(108, 32)
        Me.ButtonTab7.TabIndex = 7
        Me.ButtonTab7.Text = StackGuard.cr(-1286622990)
        '
        'BackupDataSet
        '
        Me.BackupDataSet.DataSetName = StackGuard.cr(-1286663842)
        '
        'ArchiveDataSet
        '
        Me.ArchiveDataSet.DataSetName = StackGuard.cr(-1286623208)
        '
        'ContextHelp
        '
        Me.ContextHelp.HelpNamespace = StackGuard.cr(-1286663387)
        '
        'ButtonTab3
        '
        Me.ButtonTab3.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.ContextHelp.SetHelpKeyword(Me.ButtonTab3, StackGuard.cr(-1286622238))
        Me.ContextHelp.SetHelpNavigator(Me.ButtonTab3, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonTab3.Location = New System.Drawing.Point(251, 137)
        Me.ButtonTab3.Name = StackGuard.cr(-1286623212)
        Me.ContextHelp.SetShowHelp(Me.ButtonTab3, True)
        Me.ButtonTab3.Size = New System.Drawing.Size(108, 32)
        Me.ButtonTab3.TabIndex = 3
        Me.ButtonTab3.Text = StackGuard.cr(-1286623193)
        '
        'ButtonTab6
        '
        Me.ButtonTab6.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.ContextHelp.SetHelpKeyword(Me.ButtonTab6, StackGuard.cr(-1286622238))
        Me.ContextHelp.SetHelpNavigator(Me.ButtonTab6, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonTab6.Location = New System.Drawing.Point(251, 265)
        Me.ButtonTab6.Name = StackGuard.cr(-1286623156)
        Me.ContextHelp.SetShowHelp(Me.ButtonTab6, True)
        Me.ButtonTab6.Size = New System.Drawing.Size(108, 32)
        Me.ButtonTab6.TabIndex = 6
        Me.ButtonTab6.Text = StackGuard.cr(-1286623137)
        '
        'ButtonTab5
        '
        Me.ButtonTab5.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.ContextHelp.SetHelpKeyword(Me.ButtonTab5, StackGuard.cr(-1286622238))
        Me.ContextHelp.SetHelpNavigator(Me.ButtonTab5, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonTab5.Location = New System.Drawing.Point(251, 213)
        Me.ButtonTab5.Name = StackGuard.cr(-1286623132)
        Me.ContextHelp.SetShowHelp(Me.ButtonTab5, True)
        Me.ButtonTab5.Size = New System.Drawing.Size(108, 32)
        Me.ButtonTab5.TabIndex = 5
        Me.ButtonTab5.Text = StackGuard.cr(-1286623115)
        '
        'ButtonTab8
        '
        Me.ButtonTab8.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.ContextHelp.SetHelpKeyword(Me.ButtonTab8, StackGuard.cr(-1286623064))
        Me.ContextHelp.SetHelpNavigator(Me.ButtonTab8, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonTab8.Location = New System.Drawing.Point(251, 341)
        Me.ButtonTab8.Name = StackGuard.cr(-1286622823)
        Me.ContextHelp.SetShowHelp(Me.ButtonTab8, True)
        Me.ButtonTab8.Size = New System.Drawing.Size(108, 32)
        Me.ButtonTab8.TabIndex = 8
        Me.ButtonTab8.Text = StackGuard.cr(-1286622826)
        '
        'ButtonTab0
        '
        Me.ButtonTab0.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.ContextHelp.SetHelpKeyword(Me.ButtonTab0, StackGuard.cr(-1286622603))
        Me.ContextHelp.SetHelpNavigator(Me.ButtonTab0, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonTab0.Location = New System.Drawing.Point(251, 7)
        Me.ButtonTab0.Name = StackGuard.cr(-1286622788)
        Me.ContextHelp.SetShowHelp(Me.ButtonTab0, True)
        Me.ButtonTab0.Size = New System.Drawing.Size(108, 32)
        Me.ButtonTab0.TabIndex = 0
        Me.ButtonTab0.Text = StackGuard.cr(-1286622784)
        '
        'ButtonTab2
        '
        Me.ButtonTab2.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.ContextHelp.SetHelpKeyword(Me.ButtonTab2, StackGuard.cr(-1286622603))
        Me.ContextHelp.SetHelpNavigator(Me.ButtonTab2, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonTab2.Location = New System.Drawing.Point(251, 83)
        Me.ButtonTab2.Name = StackGuard.cr(-1286622762)
        Me.ContextHelp.SetShowHelp(Me.ButtonTab2, True)
        Me.ButtonTab2.Size = New System.Drawing.Size(108, 32)
        Me.ButtonTab2.TabIndex = 2
        Me.ButtonTab2.Text = StackGuard.cr(-1286622728)
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = (CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles))
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(12, 355)
        Me.StatusLabel.Name = StackGuard.cr(-1286622975)
        Me.StatusLabel.Size = New System.Drawing.Size(0, 13)
        Me.StatusLabel.TabIndex = 11
        '
        'RecordsGrid
        '
        Me.RecordsGrid.Anchor = (CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.RecordsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.RecordsGrid.Location = New System.Drawing.Point(15, 13)
        Me.RecordsGrid.Name = StackGuard.cr(-1286622957)
        Me.RecordsGrid.Size = New System.Drawing.Size(205, 315)
        Me.RecordsGrid.TabIndex = 15
        '
        'DataExportForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(394, 425)
        Me.Controls.Add(Me.ButtonTab2)
        Me.Controls.Add(Me.ButtonTab0)
        Me.Controls.Add(Me.ButtonTab8)
        Me.Controls.Add(Me.RecordsGrid)
        Me.Controls.Add(Me.ButtonTab5)
        Me.Controls.Add(Me.ButtonTab6)
        Me.Controls.Add(Me.ButtonTab3)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.ButtonTab7)
        Me.Controls.Add(Me.ImportProgress)
        Me.Controls.Add(Me.ButtonTab4)
        Me.Controls.Add(Me.ButtonTab1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ContextHelp.SetHelpKeyword(Me, StackGuard.cr(-1286622931))
        Me.ContextHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject(StackGuard.cr(-1286666073)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 450)
        Me.Name = StackGuard.cr(-1286622905)
        Me.ContextHelp.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = StackGuard.cr(-1286622867)
        DirectCast(Me.MainDataSet, ISupportInitialize).EndInit()
        DirectCast(Me.BackupDataSet, ISupportInitialize).EndInit()
        DirectCast(Me.ArchiveDataSet, ISupportInitialize).EndInit()
        DirectCast(Me.RecordsGrid, ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
