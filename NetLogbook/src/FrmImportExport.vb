' A form for importing, exporting and creating blank logbook files in spreadsheet, delimited and
' XML formats, with a grid, a progress bar and a progress label. The one handler with code here
' drives Excel through late-bound COM: it starts Excel, adds a workbook and a sheet, picks
' save-dialog filters from Excel's version, and passes the chosen file name and the live Excel
' objects to CreateXLS. The culture is switched before Excel work and restored on both the error
' path and the normal path, and the Excel references are dropped and collected afterwards.
Partial Public Class FrmImportExport
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Used as the save dialog's starting folder.
    ''' </summary>
    Dim loc As String
    Dim SQLceDAbook, SQLceDasim, SQLceDAaircraft, OleDbSelectCommand3, sqlbuilder3, OleDbSelectCommand1, sqlbuilder1, OleDbSelectCommand2, sqlbuilder2, rdrAirportSch As Object
    ''' <summary>
    ''' Built by type name through asm35 when the form is created, so the SQL CE command type is
    ''' bound at run time.
    ''' </summary>
    Dim ocs As Object = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")


#Region " Windows Form Designer generated code "

    Friend WithEvents SaveFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents DsLog_Entry As System.Data.DataSet
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents OpenFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButImportXLS As System.Windows.Forms.Button
    Friend WithEvents ButBlankXLS As System.Windows.Forms.Button
    Friend WithEvents ButExportXLS As System.Windows.Forms.Button
    Friend WithEvents DSaircraft As System.Data.DataSet
    Friend WithEvents DSsim As System.Data.DataSet

    Friend WithEvents LabProgress As System.Windows.Forms.Label
    Friend WithEvents ButExDelim As System.Windows.Forms.Button
    Friend WithEvents ButIMdelim As System.Windows.Forms.Button
    Friend WithEvents ButExXML As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ButimXML As System.Windows.Forms.Button
    Friend WithEvents ButBlankDelim As System.Windows.Forms.Button
    Friend WithEvents ButBlankXML As System.Windows.Forms.Button
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImportExport))
        Me.ButBlankXLS = New System.Windows.Forms.Button
        Me.SaveFD = New System.Windows.Forms.SaveFileDialog
        Me.ButExportXLS = New System.Windows.Forms.Button
        Me.DsLog_Entry = New System.Data.DataSet
        Me.PB1 = New System.Windows.Forms.ProgressBar
        Me.ButImportXLS = New System.Windows.Forms.Button
        Me.OpenFD = New System.Windows.Forms.OpenFileDialog
        Me.DSaircraft = New System.Data.DataSet
        Me.DSsim = New System.Data.DataSet
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.ButExDelim = New System.Windows.Forms.Button
        Me.ButIMdelim = New System.Windows.Forms.Button
        Me.ButExXML = New System.Windows.Forms.Button
        Me.ButimXML = New System.Windows.Forms.Button
        Me.ButBlankDelim = New System.Windows.Forms.Button
        Me.ButBlankXML = New System.Windows.Forms.Button
        Me.LabProgress = New System.Windows.Forms.Label
        Me.DGV = New System.Windows.Forms.DataGridView
        CType(Me.DsLog_Entry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSaircraft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSsim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButBlankXLS
        '
        Me.ButBlankXLS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButBlankXLS, "netlogbook_Form_FrmImportExport.htm#FrmImportExport_ButBlankXLS")
        Me.HelpProvider.SetHelpNavigator(Me.ButBlankXLS, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButBlankXLS.Location = New System.Drawing.Point(251, 45)
        Me.ButBlankXLS.Name = "ButBlankXLS"
        Me.HelpProvider.SetShowHelp(Me.ButBlankXLS, True)
        Me.ButBlankXLS.Size = New System.Drawing.Size(108, 32)
        Me.ButBlankXLS.TabIndex = 1
        Me.ButBlankXLS.Text = "Create Blank XLS"
        '
        'ButExportXLS
        '
        Me.ButExportXLS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButExportXLS, "netlogbook_Form_FrmImportExport.htm#FrmImportExport_ButExportXLS")
        Me.HelpProvider.SetHelpNavigator(Me.ButExportXLS, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButExportXLS.Location = New System.Drawing.Point(251, 175)
        Me.ButExportXLS.Name = "ButExportXLS"
        Me.HelpProvider.SetShowHelp(Me.ButExportXLS, True)
        Me.ButExportXLS.Size = New System.Drawing.Size(108, 32)
        Me.ButExportXLS.TabIndex = 4
        Me.ButExportXLS.Text = "Export to XLS"
        '
        'DsLog_Entry
        '
        Me.DsLog_Entry.DataSetName = "NewDataSet"
        '
        'PB1
        '
        Me.PB1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.PB1, "netlogbook_Form_FrmImportExport.htm#FrmImportExport_PB1")
        Me.HelpProvider.SetHelpNavigator(Me.PB1, System.Windows.Forms.HelpNavigator.Topic)
        Me.PB1.Location = New System.Drawing.Point(12, 388)
        Me.PB1.Name = "PB1"
        Me.HelpProvider.SetShowHelp(Me.PB1, True)
        Me.PB1.Size = New System.Drawing.Size(370, 23)
        Me.PB1.TabIndex = 9
        Me.PB1.Visible = False
        '
        'ButImportXLS
        '
        Me.ButImportXLS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButImportXLS, "netlogbook_Form_FrmImportExport.htm#FrmImportExport_ButImportXLS")
        Me.HelpProvider.SetHelpNavigator(Me.ButImportXLS, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButImportXLS.Location = New System.Drawing.Point(251, 303)
        Me.ButImportXLS.Name = "ButImportXLS"
        Me.HelpProvider.SetShowHelp(Me.ButImportXLS, True)
        Me.ButImportXLS.Size = New System.Drawing.Size(108, 32)
        Me.ButImportXLS.TabIndex = 7
        Me.ButImportXLS.Text = "Import from XLS"
        '
        'DSaircraft
        '
        Me.DSaircraft.DataSetName = "NewDataSet"
        '
        'DSsim
        '
        Me.DSsim.DataSetName = "DSsim"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'ButExDelim
        '
        Me.ButExDelim.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButExDelim, "netlogbook_Form_FrmImportExport.htm#FrmImportExport_ButExportXLS")
        Me.HelpProvider.SetHelpNavigator(Me.ButExDelim, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButExDelim.Location = New System.Drawing.Point(251, 137)
        Me.ButExDelim.Name = "ButExDelim"
        Me.HelpProvider.SetShowHelp(Me.ButExDelim, True)
        Me.ButExDelim.Size = New System.Drawing.Size(108, 32)
        Me.ButExDelim.TabIndex = 3
        Me.ButExDelim.Text = "Export Delimited"
        '
        'ButIMdelim
        '
        Me.ButIMdelim.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButIMdelim, "netlogbook_Form_FrmImportExport.htm#FrmImportExport_ButExportXLS")
        Me.HelpProvider.SetHelpNavigator(Me.ButIMdelim, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButIMdelim.Location = New System.Drawing.Point(251, 265)
        Me.ButIMdelim.Name = "ButIMdelim"
        Me.HelpProvider.SetShowHelp(Me.ButIMdelim, True)
        Me.ButIMdelim.Size = New System.Drawing.Size(108, 32)
        Me.ButIMdelim.TabIndex = 6
        Me.ButIMdelim.Text = "Import Delimited"
        '
        'ButExXML
        '
        Me.ButExXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButExXML, "netlogbook_Form_FrmImportExport.htm#FrmImportExport_ButExportXLS")
        Me.HelpProvider.SetHelpNavigator(Me.ButExXML, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButExXML.Location = New System.Drawing.Point(251, 213)
        Me.ButExXML.Name = "ButExXML"
        Me.HelpProvider.SetShowHelp(Me.ButExXML, True)
        Me.ButExXML.Size = New System.Drawing.Size(108, 32)
        Me.ButExXML.TabIndex = 5
        Me.ButExXML.Text = "Export to XML"
        '
        'ButimXML
        '
        Me.ButimXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButimXML, "netlogbook_Form_FrmImportExport.htm#FrmImportExport_ButImportXLS")
        Me.HelpProvider.SetHelpNavigator(Me.ButimXML, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButimXML.Location = New System.Drawing.Point(251, 341)
        Me.ButimXML.Name = "ButimXML"
        Me.HelpProvider.SetShowHelp(Me.ButimXML, True)
        Me.ButimXML.Size = New System.Drawing.Size(108, 32)
        Me.ButimXML.TabIndex = 8
        Me.ButimXML.Text = "Import from XML"
        '
        'ButBlankDelim
        '
        Me.ButBlankDelim.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButBlankDelim, "netlogbook_Form_FrmImportExport.htm#FrmImportExport_ButBlankXLS")
        Me.HelpProvider.SetHelpNavigator(Me.ButBlankDelim, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButBlankDelim.Location = New System.Drawing.Point(251, 7)
        Me.ButBlankDelim.Name = "ButBlankDelim"
        Me.HelpProvider.SetShowHelp(Me.ButBlankDelim, True)
        Me.ButBlankDelim.Size = New System.Drawing.Size(108, 32)
        Me.ButBlankDelim.TabIndex = 0
        Me.ButBlankDelim.Text = "Blank Delimited"
        '
        'ButBlankXML
        '
        Me.ButBlankXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.ButBlankXML, "netlogbook_Form_FrmImportExport.htm#FrmImportExport_ButBlankXLS")
        Me.HelpProvider.SetHelpNavigator(Me.ButBlankXML, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButBlankXML.Location = New System.Drawing.Point(251, 83)
        Me.ButBlankXML.Name = "ButBlankXML"
        Me.HelpProvider.SetShowHelp(Me.ButBlankXML, True)
        Me.ButBlankXML.Size = New System.Drawing.Size(108, 32)
        Me.ButBlankXML.TabIndex = 2
        Me.ButBlankXML.Text = "Create Blank XML"
        '
        'LabProgress
        '
        Me.LabProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabProgress.AutoSize = True
        Me.LabProgress.Location = New System.Drawing.Point(12, 355)
        Me.LabProgress.Name = "LabProgress"
        Me.LabProgress.Size = New System.Drawing.Size(0, 13)
        Me.LabProgress.TabIndex = 11
        '
        'DGV
        '
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Location = New System.Drawing.Point(15, 13)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(205, 315)
        Me.DGV.TabIndex = 15
        '
        'FrmImportExport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(394, 425)
        Me.Controls.Add(Me.ButBlankXML)
        Me.Controls.Add(Me.ButBlankDelim)
        Me.Controls.Add(Me.ButimXML)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.ButExXML)
        Me.Controls.Add(Me.ButIMdelim)
        Me.Controls.Add(Me.ButExDelim)
        Me.Controls.Add(Me.LabProgress)
        Me.Controls.Add(Me.ButImportXLS)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.ButExportXLS)
        Me.Controls.Add(Me.ButBlankXLS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_FrmImportExport.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 450)
        Me.Name = "FrmImportExport"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Import/Export"
        CType(Me.DsLog_Entry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSaircraft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSsim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

    Private Sub ButBlankXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButBlankXLS.Click

        Dim XL, WB, WS As Object
        Dim tm As Integer

        Try
            SetNewCurrentCulture()
            ' Any failure from here to the version read lands in the Catch, which restores the
            ' culture and drops the Excel references before returning.
            XL = CreateObject("Excel.Application")
            WB = XL.Workbooks
            WB = XL.Workbooks.Add
            WS = WB.Worksheets.Add
            System.Windows.Forms.Application.DoEvents()
            ' The version is converted to an Integer, for example 11 for an older Excel or 12 and
            ' up for newer ones.
            tm = WB.Application.Version
        Catch ex As Exception
            MsgBox("Excel 97 or later required" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error")
            ResetCurrentCulture()
            XL = Nothing
            WB = Nothing
            WS = Nothing
            GC.Collect()
            Return
        End Try

        SaveFD.InitialDirectory = loc
        SaveFD.FileName = ""

        ' With version 11 only .xls is offered; with 12 or later .xlsx becomes the default and the
        ' macro, legacy and binary formats are offered too.
        If tm < 12 Then
            SaveFD.DefaultExt = "xls"
            SaveFD.Filter = "Excel Workbook (*.xls)|*.xls|All Files (*.*)|*.*"
        Else
            SaveFD.DefaultExt = "xlsx"
            SaveFD.Filter = "Excel Workbook (*.xlsx)|*.xlsx|Excel Macro Enabled Workbook (*.xlsm)|*.xlsm|Excel 2000-2003 Workbook (*.xls)|*.xls|Excel Binary Workbook (*.xlsb)|*.xlsb|All Files (*.*)|*.*"
        End If

        ' No confirmation is asked when an existing file is picked.
        SaveFD.OverwritePrompt = False

        If SaveFD.ShowDialog <> DialogResult.Cancel Then
            ' Stays disabled while CreateXLS runs and is re-enabled at the end.
            ButBlankXLS.Enabled = False
            CreateXLS(SaveFD.FileName, tm, XL, WB, WS)
        End If
        ' Runs even when the dialog was cancelled; Close(False) discards unsaved changes before
        ' Excel quits.
        WB.Close(False)
        XL.Quit()
        ResetCurrentCulture()
        XL = Nothing
        WB = Nothing
        WS = Nothing
        GC.Collect()
        ButBlankXLS.Enabled = True

    End Sub


End Class
