<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintSelector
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
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrintSelector))
        Me.ChkFcover = New System.Windows.Forms.CheckBox
        Me.ChkPersonal = New System.Windows.Forms.CheckBox
        Me.ChkExpiry = New System.Windows.Forms.CheckBox
        Me.ChkFlights = New System.Windows.Forms.CheckBox
        Me.ChkRcover = New System.Windows.Forms.CheckBox
        Me.ChkSummary = New System.Windows.Forms.CheckBox
        Me.ChkAirports = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.FromDate = New System.Windows.Forms.DateTimePicker
        Me.ToDate = New System.Windows.Forms.DateTimePicker
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadLastPrinted = New System.Windows.Forms.RadioButton
        Me.RadDateSelection = New System.Windows.Forms.RadioButton
        Me.ChkAircraft = New System.Windows.Forms.CheckBox
        Me.ButCancel = New System.Windows.Forms.Button
        Me.ButPrint = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.ChkPrevious = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CBairfieldsOrder = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChkFcover
        '
        Me.HelpProvider.SetHelpKeyword(Me.ChkFcover, "netlogbook_Form_PrintSelector.htm#PrintSelector_ChkFcover")
        Me.HelpProvider.SetHelpNavigator(Me.ChkFcover, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkFcover.Location = New System.Drawing.Point(36, 6)
        Me.ChkFcover.Name = "ChkFcover"
        Me.HelpProvider.SetShowHelp(Me.ChkFcover, True)
        Me.ChkFcover.Size = New System.Drawing.Size(184, 28)
        Me.ChkFcover.TabIndex = 0
        Me.ChkFcover.Text = "Front Cover"
        '
        'ChkPersonal
        '
        Me.HelpProvider.SetHelpKeyword(Me.ChkPersonal, "netlogbook_Form_PrintSelector.htm#PrintSelector_ChkPersonal")
        Me.HelpProvider.SetHelpNavigator(Me.ChkPersonal, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPersonal.Location = New System.Drawing.Point(36, 36)
        Me.ChkPersonal.Name = "ChkPersonal"
        Me.HelpProvider.SetShowHelp(Me.ChkPersonal, True)
        Me.ChkPersonal.Size = New System.Drawing.Size(240, 28)
        Me.ChkPersonal.TabIndex = 1
        Me.ChkPersonal.Text = "Personal Details"
        '
        'ChkExpiry
        '
        Me.HelpProvider.SetHelpKeyword(Me.ChkExpiry, "netlogbook_Form_PrintSelector.htm#PrintSelector_ChkExpiry")
        Me.HelpProvider.SetHelpNavigator(Me.ChkExpiry, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkExpiry.Location = New System.Drawing.Point(36, 96)
        Me.ChkExpiry.Name = "ChkExpiry"
        Me.HelpProvider.SetShowHelp(Me.ChkExpiry, True)
        Me.ChkExpiry.Size = New System.Drawing.Size(184, 28)
        Me.ChkExpiry.TabIndex = 2
        Me.ChkExpiry.Text = "Expiry Dates"
        '
        'ChkFlights
        '
        Me.HelpProvider.SetHelpKeyword(Me.ChkFlights, "netlogbook_Form_PrintSelector.htm#PrintSelector_ChkFlights")
        Me.HelpProvider.SetHelpNavigator(Me.ChkFlights, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkFlights.Location = New System.Drawing.Point(36, 126)
        Me.ChkFlights.Name = "ChkFlights"
        Me.HelpProvider.SetShowHelp(Me.ChkFlights, True)
        Me.ChkFlights.Size = New System.Drawing.Size(76, 28)
        Me.ChkFlights.TabIndex = 4
        Me.ChkFlights.Text = "Flights"
        '
        'ChkRcover
        '
        Me.HelpProvider.SetHelpKeyword(Me.ChkRcover, "netlogbook_Form_PrintSelector.htm#PrintSelector_ChkRcover")
        Me.HelpProvider.SetHelpNavigator(Me.ChkRcover, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkRcover.Location = New System.Drawing.Point(36, 461)
        Me.ChkRcover.Name = "ChkRcover"
        Me.HelpProvider.SetShowHelp(Me.ChkRcover, True)
        Me.ChkRcover.Size = New System.Drawing.Size(172, 28)
        Me.ChkRcover.TabIndex = 5
        Me.ChkRcover.Text = "Rear Cover"
        '
        'ChkSummary
        '
        Me.HelpProvider.SetHelpKeyword(Me.ChkSummary, "netlogbook_Form_PrintSelector.htm#PrintSelector_CheckBox7")
        Me.HelpProvider.SetHelpNavigator(Me.ChkSummary, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkSummary.Location = New System.Drawing.Point(36, 365)
        Me.ChkSummary.Name = "ChkSummary"
        Me.HelpProvider.SetShowHelp(Me.ChkSummary, True)
        Me.ChkSummary.Size = New System.Drawing.Size(137, 28)
        Me.ChkSummary.TabIndex = 6
        Me.ChkSummary.Text = "This Logbook Summary"
        '
        'ChkAirports
        '
        Me.HelpProvider.SetHelpKeyword(Me.ChkAirports, "netlogbook_Form_PrintSelector.htm#PrintSelector_CheckBox8")
        Me.HelpProvider.SetHelpNavigator(Me.ChkAirports, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkAirports.Location = New System.Drawing.Point(36, 397)
        Me.ChkAirports.Name = "ChkAirports"
        Me.HelpProvider.SetShowHelp(Me.ChkAirports, True)
        Me.ChkAirports.Size = New System.Drawing.Size(152, 28)
        Me.ChkAirports.TabIndex = 7
        Me.ChkAirports.Text = "Airfields Visited"
        '
        'Label1
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label1, "netlogbook_Form_PrintSelector.htm#PrintSelector_Label1")
        Me.HelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(57, 57)
        Me.Label1.Name = "Label1"
        Me.HelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "From:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.HelpProvider.SetHelpKeyword(Me.Label2, "netlogbook_Form_PrintSelector.htm#PrintSelector_Label2")
        Me.HelpProvider.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(57, 83)
        Me.Label2.Name = "Label2"
        Me.HelpProvider.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "To:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FromDate
        '
        Me.FromDate.CustomFormat = "dd MMM yyyy    HH:mm"
        Me.FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider.SetHelpKeyword(Me.FromDate, "netlogbook_Form_PrintSelector.htm#PrintSelector_FromDate")
        Me.HelpProvider.SetHelpNavigator(Me.FromDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.FromDate.Location = New System.Drawing.Point(101, 57)
        Me.FromDate.Name = "FromDate"
        Me.HelpProvider.SetShowHelp(Me.FromDate, True)
        Me.FromDate.ShowUpDown = True
        Me.FromDate.Size = New System.Drawing.Size(157, 20)
        Me.FromDate.TabIndex = 10
        Me.FromDate.Value = New Date(2003, 4, 1, 0, 0, 0, 0)
        '
        'ToDate
        '
        Me.ToDate.CustomFormat = "dd MMM yyyy    HH:mm"
        Me.ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.HelpProvider.SetHelpKeyword(Me.ToDate, "netlogbook_Form_PrintSelector.htm#PrintSelector_ToDate")
        Me.HelpProvider.SetHelpNavigator(Me.ToDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.ToDate.Location = New System.Drawing.Point(101, 83)
        Me.ToDate.Name = "ToDate"
        Me.HelpProvider.SetShowHelp(Me.ToDate, True)
        Me.ToDate.ShowUpDown = True
        Me.ToDate.Size = New System.Drawing.Size(157, 20)
        Me.ToDate.TabIndex = 11
        Me.ToDate.Value = New Date(2003, 5, 19, 0, 0, 0, 0)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadLastPrinted)
        Me.GroupBox1.Controls.Add(Me.RadDateSelection)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.FromDate)
        Me.GroupBox1.Controls.Add(Me.ToDate)
        Me.HelpProvider.SetHelpKeyword(Me.GroupBox1, "netlogbook_Form_PrintSelector.htm#PrintSelector_GroupBox1")
        Me.HelpProvider.SetHelpNavigator(Me.GroupBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox1.Location = New System.Drawing.Point(52, 151)
        Me.GroupBox1.Name = "GroupBox1"
        Me.HelpProvider.SetShowHelp(Me.GroupBox1, True)
        Me.GroupBox1.Size = New System.Drawing.Size(307, 121)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'RadLastPrinted
        '
        Me.RadLastPrinted.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpProvider.SetHelpKeyword(Me.RadLastPrinted, "netlogbook_Form_PrintSelector.htm#PrintSelector_RadLastPrinted")
        Me.HelpProvider.SetHelpNavigator(Me.RadLastPrinted, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadLastPrinted.Location = New System.Drawing.Point(13, 19)
        Me.RadLastPrinted.Name = "RadLastPrinted"
        Me.HelpProvider.SetShowHelp(Me.RadLastPrinted, True)
        Me.RadLastPrinted.Size = New System.Drawing.Size(274, 20)
        Me.RadLastPrinted.TabIndex = 13
        Me.RadLastPrinted.Text = "From Previously Printed"
        '
        'RadDateSelection
        '
        Me.RadDateSelection.Checked = True
        Me.HelpProvider.SetHelpKeyword(Me.RadDateSelection, "netlogbook_Form_PrintSelector.htm#PrintSelector_RadDateSelection")
        Me.HelpProvider.SetHelpNavigator(Me.RadDateSelection, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadDateSelection.Location = New System.Drawing.Point(13, 57)
        Me.RadDateSelection.Name = "RadDateSelection"
        Me.HelpProvider.SetShowHelp(Me.RadDateSelection, True)
        Me.RadDateSelection.Size = New System.Drawing.Size(24, 20)
        Me.RadDateSelection.TabIndex = 12
        Me.RadDateSelection.TabStop = True
        Me.RadDateSelection.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkAircraft
        '
        Me.HelpProvider.SetHelpKeyword(Me.ChkAircraft, "netlogbook_Form_PrintSelector.htm#PrintSelector_CheckBox9")
        Me.HelpProvider.SetHelpNavigator(Me.ChkAircraft, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkAircraft.Location = New System.Drawing.Point(36, 429)
        Me.ChkAircraft.Name = "ChkAircraft"
        Me.HelpProvider.SetShowHelp(Me.ChkAircraft, True)
        Me.ChkAircraft.Size = New System.Drawing.Size(172, 28)
        Me.ChkAircraft.TabIndex = 13
        Me.ChkAircraft.Text = "Aircraft Flown"
        '
        'ButCancel
        '
        Me.ButCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider.SetHelpKeyword(Me.ButCancel, "netlogbook_Form_PrintSelector.htm#PrintSelector_ButCancel")
        Me.HelpProvider.SetHelpNavigator(Me.ButCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButCancel.Location = New System.Drawing.Point(168, 498)
        Me.ButCancel.Name = "ButCancel"
        Me.HelpProvider.SetShowHelp(Me.ButCancel, True)
        Me.ButCancel.Size = New System.Drawing.Size(92, 28)
        Me.ButCancel.TabIndex = 14
        Me.ButCancel.Text = "Cancel"
        '
        'ButPrint
        '
        Me.ButPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButPrint.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.HelpProvider.SetHelpKeyword(Me.ButPrint, "netlogbook_Form_PrintSelector.htm#PrintSelector_ButPrint")
        Me.HelpProvider.SetHelpNavigator(Me.ButPrint, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButPrint.Location = New System.Drawing.Point(272, 498)
        Me.ButPrint.Name = "ButPrint"
        Me.HelpProvider.SetShowHelp(Me.ButPrint, True)
        Me.ButPrint.Size = New System.Drawing.Size(92, 28)
        Me.ButPrint.TabIndex = 15
        Me.ButPrint.Text = "Print"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "Swift-E-Logbook.chm"
        '
        'ChkPrevious
        '
        Me.HelpProvider.SetHelpKeyword(Me.ChkPrevious, "netlogbook_Form_PrintSelector.htm#PrintSelector_ChkPersonal")
        Me.HelpProvider.SetHelpNavigator(Me.ChkPrevious, System.Windows.Forms.HelpNavigator.Topic)
        Me.ChkPrevious.Location = New System.Drawing.Point(36, 66)
        Me.ChkPrevious.Name = "ChkPrevious"
        Me.HelpProvider.SetShowHelp(Me.ChkPrevious, True)
        Me.ChkPrevious.Size = New System.Drawing.Size(240, 28)
        Me.ChkPrevious.TabIndex = 16
        Me.ChkPrevious.Text = "Previous Experience"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(36, 291)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Airfield Printed as:"
        '
        'CBairfieldsOrder
        '
        Me.CBairfieldsOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBairfieldsOrder.FormattingEnabled = True
        Me.CBairfieldsOrder.Items.AddRange(New Object() {"Name", "ICAO", "IATA", "FAA"})
        Me.CBairfieldsOrder.Location = New System.Drawing.Point(153, 291)
        Me.CBairfieldsOrder.Name = "CBairfieldsOrder"
        Me.CBairfieldsOrder.Size = New System.Drawing.Size(157, 21)
        Me.CBairfieldsOrder.TabIndex = 19
        '
        'PrintSelector
        '
        Me.AcceptButton = Me.ButPrint
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(374, 541)
        Me.Controls.Add(Me.CBairfieldsOrder)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ChkPrevious)
        Me.Controls.Add(Me.ButPrint)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ChkAircraft)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ChkAirports)
        Me.Controls.Add(Me.ChkSummary)
        Me.Controls.Add(Me.ChkRcover)
        Me.Controls.Add(Me.ChkFlights)
        Me.Controls.Add(Me.ChkExpiry)
        Me.Controls.Add(Me.ChkPersonal)
        Me.Controls.Add(Me.ChkFcover)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider.SetHelpKeyword(Me, "netlogbook_Form_PrintSelector.htm")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(380, 440)
        Me.Name = "PrintSelector"
        Me.Opacity = 0
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Print Selector"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CBairfieldsOrder As System.Windows.Forms.ComboBox
    Friend WithEvents ChkPrevious As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSummary As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAirports As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkAircraft As System.Windows.Forms.CheckBox
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButPrint As System.Windows.Forms.Button
    Friend WithEvents ChkFcover As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRcover As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFlights As System.Windows.Forms.CheckBox
    Friend WithEvents FromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RadDateSelection As System.Windows.Forms.RadioButton
    Friend WithEvents RadLastPrinted As System.Windows.Forms.RadioButton
    Friend WithEvents ChkPersonal As System.Windows.Forms.CheckBox
    Friend WithEvents ChkExpiry As System.Windows.Forms.CheckBox
End Class
