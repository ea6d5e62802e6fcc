Partial Public NotInheritable Class MainForm2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm2))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.AircraftDS1 = New System.Data.DataSet()
        Me.AircraftDS2 = New System.Data.DataSet()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.LinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewPassengerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewAircraftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewFlightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewRouteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewCountryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewLocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewRoleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewFlightNoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewSalutationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddItem11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddItem14ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.FileSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.AircraftFlightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlightsNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlightsMontionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalutaPeopleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddItem10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.LicenseInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartnersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TasageFlightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSubMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSubItem1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSubItem2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrewFlightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AttachMontionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AttachDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileItem6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileItem7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileItem9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileItem10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileItem11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileItem16ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObtainingUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Far911ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SerialNumbersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NewDatabaseToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenDatabaseToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.AttachDocumentToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.AttachDatabaseToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditDatabaseToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewPassengerToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NewSalutationToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NewAircraftToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NewFlightToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NewRouteToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NewCountryToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.NewLocationToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NewRoleToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.AircraftFlightsToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.FlightsMontionsToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SalutaPeopleToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.AddItem10ToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TasageFlightsToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        CType(Me.AircraftDS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AircraftDS2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStatusStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "logbook.ico")
        Me.ImageList1.Images.SetKeyName(1, "question_mark.ico")
        Me.ImageList1.Images.SetKeyName(2, "airplane.ico")
        Me.ImageList1.Images.SetKeyName(3, "report.ico")
        Me.ImageList1.Images.SetKeyName(4, "table_chart.ico")
        Me.ImageList1.Images.SetKeyName(5, "table_Write.ico")
        Me.ImageList1.Images.SetKeyName(6, "flights.ico")
        Me.ImageList1.Images.SetKeyName(7, "aircraft.ico")
        Me.ImageList1.Images.SetKeyName(8, "databasemgmt.ico")
        Me.ImageList1.Images.SetKeyName(9, "passenger.ico")
        Me.ImageList1.Images.SetKeyName(10, "customerdatabase.ico")
        Me.ImageList1.Images.SetKeyName(11, "calculator22.ico")
        Me.ImageList1.Images.SetKeyName(12, "clock.ico")
        Me.ImageList1.Images.SetKeyName(13, "printer.ico")
        Me.ImageList1.Images.SetKeyName(14, "clock.ico")
        Me.ImageList1.Images.SetKeyName(15, "calculator.ico")
        Me.ImageList1.Images.SetKeyName(16, "info.ico")
        Me.ImageList1.Images.SetKeyName(17, "keyboard.ico")
        Me.ImageList1.Images.SetKeyName(18, "starfile.ico")
        Me.ImageList1.Images.SetKeyName(19, "delete.ico")
        Me.ImageList1.Images.SetKeyName(20, "deletea.ico")
        Me.ImageList1.Images.SetKeyName(21, "alphabat.ico")
        Me.ImageList1.Images.SetKeyName(22, "alphabet.ico")
        Me.ImageList1.Images.SetKeyName(23, "earth.ico")
        Me.ImageList1.Images.SetKeyName(24, "2000081155059.ico")
        Me.ImageList1.Images.SetKeyName(25, "house.ico")
        Me.ImageList1.Images.SetKeyName(26, "environmental_pollution.ico")
        Me.ImageList1.Images.SetKeyName(27, "magnifyer.ico")
        Me.ImageList1.Images.SetKeyName(28, "screenvidstill2.ico")
        Me.ImageList1.Images.SetKeyName(29, "ii_wizard.ico")
        Me.ImageList1.Images.SetKeyName(30, "alphabet.ico")
        Me.ImageList1.Images.SetKeyName(31, "scan.ico")
        Me.ImageList1.Images.SetKeyName(32, "label.ico")
        Me.ImageList1.Images.SetKeyName(33, "greybackup.ico")
        Me.ImageList1.Images.SetKeyName(34, "restore.ico")
        Me.ImageList1.Images.SetKeyName(35, "database.ico")
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "SWIFTeLogbook.chm"
        '
        'AircraftDS1
        '
        Me.AircraftDS1.DataSetName = "AircraftDS"
        '
        'AircraftDS2
        '
        Me.AircraftDS2.DataSetName = "AircraftDS"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.AddToolStripMenuItem, Me.LinkToolStripMenuItem, Me.HelpToolStripMenuItem, Me.SyncToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1461, 24)
        Me.MenuStrip1.TabIndex = 14
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewDatabaseToolStripMenuItem, Me.OpenDatabaseToolStripMenuItem, Me.FileSeparator1, Me.AttachMontionToolStripMenuItem, Me.AttachDatabaseToolStripMenuItem, Me.FileItem6ToolStripMenuItem, Me.FileItem7ToolStripMenuItem, Me.FileSeparator2, Me.FileItem9ToolStripMenuItem, Me.FileItem10ToolStripMenuItem, Me.FileItem11ToolStripMenuItem, Me.FileSeparator3, Me.FileSubMenuToolStripMenuItem, Me.FileSeparator4, Me.FileSeparator5, Me.FileItem16ToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewDatabaseToolStripMenuItem
        '
        Me.NewDatabaseToolStripMenuItem.Image = CType(resources.GetObject("NewDatabaseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewDatabaseToolStripMenuItem.Name = "NewDatabaseToolStripMenuItem"
        Me.NewDatabaseToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewDatabaseToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.NewDatabaseToolStripMenuItem.Text = "&New Database"
        '
        'OpenDatabaseToolStripMenuItem
        '
        Me.OpenDatabaseToolStripMenuItem.Image = CType(resources.GetObject("OpenDatabaseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenDatabaseToolStripMenuItem.Name = "OpenDatabaseToolStripMenuItem"
        Me.OpenDatabaseToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenDatabaseToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.OpenDatabaseToolStripMenuItem.Text = "&Open Database..."
        '
        'FileSeparator1
        '
        Me.FileSeparator1.Name = "FileSeparator1"
        Me.FileSeparator1.Size = New System.Drawing.Size(193, 6)
        '
        'AttachMontionToolStripMenuItem
        '
        Me.AttachMontionToolStripMenuItem.Image = CType(resources.GetObject("AttachMontionToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AttachMontionToolStripMenuItem.Name = "AttachMontionToolStripMenuItem"
        Me.AttachMontionToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AttachMontionToolStripMenuItem.Text = "Attach a Montion"
        '
        'AttachDatabaseToolStripMenuItem
        '
        Me.AttachDatabaseToolStripMenuItem.Image = CType(resources.GetObject("AttachDatabaseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AttachDatabaseToolStripMenuItem.Name = "AttachDatabaseToolStripMenuItem"
        Me.AttachDatabaseToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AttachDatabaseToolStripMenuItem.Text = "Attach Database"
        '
        'FileItem6ToolStripMenuItem
        '
        Me.FileItem6ToolStripMenuItem.Image = CType(resources.GetObject("FileItem6ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FileItem6ToolStripMenuItem.Name = "FileItem6ToolStripMenuItem"
        Me.FileItem6ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.FileItem6ToolStripMenuItem.Text = "File Item 6"
        '
        'FileItem7ToolStripMenuItem
        '
        Me.FileItem7ToolStripMenuItem.Image = CType(resources.GetObject("FileItem7ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FileItem7ToolStripMenuItem.Name = "FileItem7ToolStripMenuItem"
        Me.FileItem7ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.FileItem7ToolStripMenuItem.Text = "File Item 7"
        '
        'FileSeparator2
        '
        Me.FileSeparator2.Name = "FileSeparator2"
        Me.FileSeparator2.Size = New System.Drawing.Size(193, 6)
        '
        'FileItem9ToolStripMenuItem
        '
        Me.FileItem9ToolStripMenuItem.Image = CType(resources.GetObject("FileItem9ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FileItem9ToolStripMenuItem.Name = "FileItem9ToolStripMenuItem"
        Me.FileItem9ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.FileItem9ToolStripMenuItem.Text = "File Item 9"
        '
        'FileItem10ToolStripMenuItem
        '
        Me.FileItem10ToolStripMenuItem.Image = CType(resources.GetObject("FileItem10ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FileItem10ToolStripMenuItem.Name = "FileItem10ToolStripMenuItem"
        Me.FileItem10ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.FileItem10ToolStripMenuItem.Text = "File Item 10"
        '
        'FileItem11ToolStripMenuItem
        '
        Me.FileItem11ToolStripMenuItem.Image = CType(resources.GetObject("FileItem11ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FileItem11ToolStripMenuItem.Name = "FileItem11ToolStripMenuItem"
        Me.FileItem11ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.FileItem11ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.FileItem11ToolStripMenuItem.Text = "File Item 11"
        '
        'FileSeparator3
        '
        Me.FileSeparator3.Name = "FileSeparator3"
        Me.FileSeparator3.Size = New System.Drawing.Size(193, 6)
        '
        'FileSubMenuToolStripMenuItem
        '
        Me.FileSubMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileSubItem1ToolStripMenuItem, Me.FileSubItem2ToolStripMenuItem})
        Me.FileSubMenuToolStripMenuItem.Name = "FileSubMenuToolStripMenuItem"
        Me.FileSubMenuToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.FileSubMenuToolStripMenuItem.Text = "File Item 13"
        '
        'FileSubItem1ToolStripMenuItem
        '
        Me.FileSubItem1ToolStripMenuItem.Name = "FileSubItem1ToolStripMenuItem"
        Me.FileSubItem1ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.FileSubItem1ToolStripMenuItem.Text = "Sub Item 1"
        '
        'FileSubItem2ToolStripMenuItem
        '
        Me.FileSubItem2ToolStripMenuItem.Name = "FileSubItem2ToolStripMenuItem"
        Me.FileSubItem2ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.FileSubItem2ToolStripMenuItem.Text = "Sub Item 2"
        '
        'FileSeparator4
        '
        Me.FileSeparator4.Name = "FileSeparator4"
        Me.FileSeparator4.Size = New System.Drawing.Size(193, 6)
        '
        'FileSeparator5
        '
        Me.FileSeparator5.Name = "FileSeparator5"
        Me.FileSeparator5.Size = New System.Drawing.Size(193, 6)
        '
        'FileItem16ToolStripMenuItem
        '
        Me.FileItem16ToolStripMenuItem.Name = "FileItem16ToolStripMenuItem"
        Me.FileItem16ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.FileItem16ToolStripMenuItem.Text = "File Item 16"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.EditSeparator1, Me.FindToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Enabled = False
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'EditSeparator1
        '
        Me.EditSeparator1.Name = "EditSeparator1"
        Me.EditSeparator1.Size = New System.Drawing.Size(141, 6)
        '
        'FindToolStripMenuItem
        '
        Me.FindToolStripMenuItem.Image = CType(resources.GetObject("FindToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FindToolStripMenuItem.Name = "FindToolStripMenuItem"
        Me.FindToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FindToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.FindToolStripMenuItem.Text = "&Find..."
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewPassengerToolStripMenuItem, Me.NewAircraftToolStripMenuItem, Me.NewFlightToolStripMenuItem, Me.NewRouteToolStripMenuItem, Me.NewCountryToolStripMenuItem, Me.NewLocationToolStripMenuItem, Me.NewRoleToolStripMenuItem, Me.NewFlightNoteToolStripMenuItem, Me.NewSalutationToolStripMenuItem, Me.AddItem10ToolStripMenuItem, Me.AddItem11ToolStripMenuItem, Me.TasageFlightsToolStripMenuItem, Me.AddSeparator1, Me.AddItem14ToolStripMenuItem})
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.AddToolStripMenuItem.Text = "&Add"
        '
        'NewPassengerToolStripMenuItem
        '
        Me.NewPassengerToolStripMenuItem.Image = CType(resources.GetObject("NewPassengerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewPassengerToolStripMenuItem.Name = "NewPassengerToolStripMenuItem"
        Me.NewPassengerToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.NewPassengerToolStripMenuItem.Text = "New &Passenger"
        '
        'NewAircraftToolStripMenuItem
        '
        Me.NewAircraftToolStripMenuItem.Image = CType(resources.GetObject("NewAircraftToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewAircraftToolStripMenuItem.Name = "NewAircraftToolStripMenuItem"
        Me.NewAircraftToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.NewAircraftToolStripMenuItem.Text = "New &Aircraft"
        '
        'NewFlightToolStripMenuItem
        '
        Me.NewFlightToolStripMenuItem.Image = CType(resources.GetObject("NewFlightToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewFlightToolStripMenuItem.Name = "NewFlightToolStripMenuItem"
        Me.NewFlightToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.NewFlightToolStripMenuItem.Text = "New &Flight"
        '
        'NewRouteToolStripMenuItem
        '
        Me.NewRouteToolStripMenuItem.Image = CType(resources.GetObject("NewRouteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewRouteToolStripMenuItem.Name = "NewRouteToolStripMenuItem"
        Me.NewRouteToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.NewRouteToolStripMenuItem.Text = "New &Route"
        '
        'NewCountryToolStripMenuItem
        '
        Me.NewCountryToolStripMenuItem.Image = CType(resources.GetObject("NewCountryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewCountryToolStripMenuItem.Name = "NewCountryToolStripMenuItem"
        Me.NewCountryToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.NewCountryToolStripMenuItem.Text = "New &Country"
        '
        'NewLocationToolStripMenuItem
        '
        Me.NewLocationToolStripMenuItem.Image = CType(resources.GetObject("NewLocationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewLocationToolStripMenuItem.Name = "NewLocationToolStripMenuItem"
        Me.NewLocationToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.NewLocationToolStripMenuItem.Text = "New &Location"
        '
        'NewRoleToolStripMenuItem
        '
        Me.NewRoleToolStripMenuItem.Image = CType(resources.GetObject("NewRoleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewRoleToolStripMenuItem.Name = "NewRoleToolStripMenuItem"
        Me.NewRoleToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.NewRoleToolStripMenuItem.Text = "New &Role"
        '
        'NewFlightNoteToolStripMenuItem
        '
        Me.NewFlightNoteToolStripMenuItem.Image = CType(resources.GetObject("NewFlightNoteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewFlightNoteToolStripMenuItem.Name = "NewFlightNoteToolStripMenuItem"
        Me.NewFlightNoteToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.NewFlightNoteToolStripMenuItem.Text = "New Flight Note"
        '
        'NewSalutationToolStripMenuItem
        '
        Me.NewSalutationToolStripMenuItem.Image = CType(resources.GetObject("NewSalutationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewSalutationToolStripMenuItem.Name = "NewSalutationToolStripMenuItem"
        Me.NewSalutationToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.NewSalutationToolStripMenuItem.Text = "New Salutation"
        '
        'AddItem10ToolStripMenuItem
        '
        Me.AddItem10ToolStripMenuItem.Image = CType(resources.GetObject("AddItem10ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddItem10ToolStripMenuItem.Name = "AddItem10ToolStripMenuItem"
        Me.AddItem10ToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AddItem10ToolStripMenuItem.Text = "New §"
        '
        'AddItem11ToolStripMenuItem
        '
        Me.AddItem11ToolStripMenuItem.Image = CType(resources.GetObject("AddItem11ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddItem11ToolStripMenuItem.Name = "AddItem11ToolStripMenuItem"
        Me.AddItem11ToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AddItem11ToolStripMenuItem.Text = "New §"
        '
        'TasageFlightsToolStripMenuItem
        '
        Me.TasageFlightsToolStripMenuItem.Image = ResourceAccessor.GetBitmap()
        Me.TasageFlightsToolStripMenuItem.Name = "TasageFlightsToolStripMenuItem"
        Me.TasageFlightsToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.TasageFlightsToolStripMenuItem.Text = "Tasage Flights"
        '
        'AddSeparator1
        '
        Me.AddSeparator1.Name = "AddSeparator1"
        Me.AddSeparator1.Size = New System.Drawing.Size(176, 6)
        '
        'AddItem14ToolStripMenuItem
        '
        Me.AddItem14ToolStripMenuItem.Image = CType(resources.GetObject("AddItem14ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddItem14ToolStripMenuItem.Name = "AddItem14ToolStripMenuItem"
        Me.AddItem14ToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AddItem14ToolStripMenuItem.Text = "Add Item 14"
        '
        'LinkToolStripMenuItem
        '
        Me.LinkToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AircraftFlightsToolStripMenuItem, Me.FlightsNotesToolStripMenuItem, Me.FlightsMontionsToolStripMenuItem, Me.SalutaPeopleToolStripMenuItem, Me.CrewFlightsToolStripMenuItem})
        Me.LinkToolStripMenuItem.Name = "LinkToolStripMenuItem"
        Me.LinkToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.LinkToolStripMenuItem.Text = "Link"
        '
        'AircraftFlightsToolStripMenuItem
        '
        Me.AircraftFlightsToolStripMenuItem.Image = CType(resources.GetObject("AircraftFlightsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AircraftFlightsToolStripMenuItem.Name = "AircraftFlightsToolStripMenuItem"
        Me.AircraftFlightsToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.AircraftFlightsToolStripMenuItem.Text = "Aircraft && Flights"
        '
        'FlightsNotesToolStripMenuItem
        '
        Me.FlightsNotesToolStripMenuItem.Image = CType(resources.GetObject("FlightsNotesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FlightsNotesToolStripMenuItem.Name = "FlightsNotesToolStripMenuItem"
        Me.FlightsNotesToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.FlightsNotesToolStripMenuItem.Text = "Flights && F. Notes"
        '
        'FlightsMontionsToolStripMenuItem
        '
        Me.FlightsMontionsToolStripMenuItem.Image = CType(resources.GetObject("FlightsMontionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FlightsMontionsToolStripMenuItem.Name = "FlightsMontionsToolStripMenuItem"
        Me.FlightsMontionsToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.FlightsMontionsToolStripMenuItem.Text = "Flights && Montions"
        '
        'SalutaPeopleToolStripMenuItem
        '
        Me.SalutaPeopleToolStripMenuItem.Image = CType(resources.GetObject("SalutaPeopleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SalutaPeopleToolStripMenuItem.Name = "SalutaPeopleToolStripMenuItem"
        Me.SalutaPeopleToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.SalutaPeopleToolStripMenuItem.Text = "Saluta && People"
        '
        'CrewFlightsToolStripMenuItem
        '
        Me.CrewFlightsToolStripMenuItem.Image = CType(resources.GetObject("CrewFlightsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CrewFlightsToolStripMenuItem.Name = "CrewFlightsToolStripMenuItem"
        Me.CrewFlightsToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.CrewFlightsToolStripMenuItem.Text = "Crew Flights"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpContentsToolStripMenuItem, Me.ObtainingUpdatesToolStripMenuItem, Me.Far911ToolStripMenuItem, Me.LicenseInformationToolStripMenuItem, Me.SerialNumbersToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'HelpContentsToolStripMenuItem
        '
        Me.HelpContentsToolStripMenuItem.Image = CType(resources.GetObject("HelpContentsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HelpContentsToolStripMenuItem.Name = "HelpContentsToolStripMenuItem"
        Me.HelpContentsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpContentsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.HelpContentsToolStripMenuItem.Text = "SWIFTeLogbook &Help"
        '
        'ObtainingUpdatesToolStripMenuItem
        '
        Me.ObtainingUpdatesToolStripMenuItem.Name = "ObtainingUpdatesToolStripMenuItem"
        Me.ObtainingUpdatesToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ObtainingUpdatesToolStripMenuItem.Text = "Obtaining &Updates"
        '
        'Far911ToolStripMenuItem
        '
        Me.Far911ToolStripMenuItem.Name = "Far911ToolStripMenuItem"
        Me.Far911ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.Far911ToolStripMenuItem.Text = "U.S. 91.1 / FAR 91.1"
        '
        'LicenseInformationToolStripMenuItem
        '
        Me.LicenseInformationToolStripMenuItem.Image = CType(resources.GetObject("LicenseInformationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LicenseInformationToolStripMenuItem.Name = "LicenseInformationToolStripMenuItem"
        Me.LicenseInformationToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.LicenseInformationToolStripMenuItem.Text = "Lic&ense Information"
        '
        'SerialNumbersToolStripMenuItem
        '
        Me.SerialNumbersToolStripMenuItem.Image = CType(resources.GetObject("SerialNumbersToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SerialNumbersToolStripMenuItem.Name = "SerialNumbersToolStripMenuItem"
        Me.SerialNumbersToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.SerialNumbersToolStripMenuItem.ShowShortcutKeys = False
        Me.SerialNumbersToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SerialNumbersToolStripMenuItem.Text = "Serial &Numbers"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AboutToolStripMenuItem.Text = "&About SWIFTeLogbook"
        '
        'SyncToolStripMenuItem
        '
        Me.SyncToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PartnersToolStripMenuItem, Me.GroupsToolStripMenuItem})
        Me.SyncToolStripMenuItem.Name = "SyncToolStripMenuItem"
        Me.SyncToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.SyncToolStripMenuItem.Text = "&Sync"
        Me.SyncToolStripMenuItem.Visible = False
        '
        'PartnersToolStripMenuItem
        '
        Me.PartnersToolStripMenuItem.Image = CType(resources.GetObject("PartnersToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PartnersToolStripMenuItem.Name = "PartnersToolStripMenuItem"
        Me.PartnersToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.PartnersToolStripMenuItem.Text = "Par&tners"
        '
        'GroupsToolStripMenuItem
        '
        Me.GroupsToolStripMenuItem.Image = CType(resources.GetObject("GroupsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GroupsToolStripMenuItem.Name = "GroupsToolStripMenuItem"
        Me.GroupsToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.GroupsToolStripMenuItem.Text = "Gr&oups"
        '
        'ToolStatusStrip
        '
        Me.ToolStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStatus})
        Me.ToolStatusStrip.Location = New System.Drawing.Point(0, 628)
        Me.ToolStatusStrip.Name = "ToolStatusStrip"
        Me.ToolStatusStrip.Size = New System.Drawing.Size(1461, 22)
        Me.ToolStatusStrip.TabIndex = 16
        Me.ToolStatusStrip.Text = "ToolStatus"
        '
        'ToolStatus
        '
        Me.ToolStatus.Name = "ToolStatus"
        Me.ToolStatus.Size = New System.Drawing.Size(63, 17)
        Me.ToolStatus.Text = "ToolStatus"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AllowItemReorder = True
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewDatabaseToolStripButton, Me.OpenDatabaseToolStripButton, Me.AttachDocumentToolStripButton, Me.AttachDatabaseToolStripButton, Me.ToolStripSeparator1, Me.EditDatabaseToolStripButton, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripSeparator2, Me.NewPassengerToolStripButton, Me.NewSalutationToolStripButton, Me.NewAircraftToolStripButton, Me.NewFlightToolStripButton, Me.NewRouteToolStripButton, Me.NewCountryToolStripButton, Me.ToolStripSeparator3, Me.NewLocationToolStripButton, Me.NewRoleToolStripButton, Me.AircraftFlightsToolStripButton, Me.FlightsMontionsToolStripButton, Me.SalutaPeopleToolStripButton, Me.ToolStripButton19, Me.AddItem10ToolStripButton, Me.TasageFlightsToolStripButton, Me.ToolStripSeparator4, Me.HelpToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1461, 25)
        Me.ToolStrip1.TabIndex = 17
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NewDatabaseToolStripButton
        '
        Me.NewDatabaseToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewDatabaseToolStripButton.Image = CType(resources.GetObject("NewDatabaseToolStripButton.Image"), System.Drawing.Image)
        Me.NewDatabaseToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewDatabaseToolStripButton.Name = "NewDatabaseToolStripButton"
        Me.NewDatabaseToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewDatabaseToolStripButton.Text = "New Database"
        Me.NewDatabaseToolStripButton.ToolTipText = "Create New Database"
        '
        'OpenDatabaseToolStripButton
        '
        Me.OpenDatabaseToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenDatabaseToolStripButton.Image = CType(resources.GetObject("OpenDatabaseToolStripButton.Image"), System.Drawing.Image)
        Me.OpenDatabaseToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenDatabaseToolStripButton.Name = "OpenDatabaseToolStripButton"
        Me.OpenDatabaseToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenDatabaseToolStripButton.Text = "Open Database"
        Me.OpenDatabaseToolStripButton.ToolTipText = "Open Database"
        '
        'AttachDocumentToolStripButton
        '
        Me.AttachDocumentToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AttachDocumentToolStripButton.Image = CType(resources.GetObject("AttachDocumentToolStripButton.Image"), System.Drawing.Image)
        Me.AttachDocumentToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AttachDocumentToolStripButton.Name = "AttachDocumentToolStripButton"
        Me.AttachDocumentToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AttachDocumentToolStripButton.Text = "Attach a Document"
        Me.AttachDocumentToolStripButton.ToolTipText = "Attach a Document"
        '
        'AttachDatabaseToolStripButton
        '
        Me.AttachDatabaseToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AttachDatabaseToolStripButton.Image = CType(resources.GetObject("AttachDatabaseToolStripButton.Image"), System.Drawing.Image)
        Me.AttachDatabaseToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AttachDatabaseToolStripButton.Name = "AttachDatabaseToolStripButton"
        Me.AttachDatabaseToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AttachDatabaseToolStripButton.Text = "Attach a Database"
        Me.AttachDatabaseToolStripButton.ToolTipText = "Attach a Database"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'EditDatabaseToolStripButton
        '
        Me.EditDatabaseToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditDatabaseToolStripButton.Image = CType(resources.GetObject("EditDatabaseToolStripButton.Image"), System.Drawing.Image)
        Me.EditDatabaseToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditDatabaseToolStripButton.Name = "EditDatabaseToolStripButton"
        Me.EditDatabaseToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.EditDatabaseToolStripButton.Text = "Edit Database"
        Me.EditDatabaseToolStripButton.ToolTipText = "Edit Database"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "Tool 6"
        Me.ToolStripButton6.ToolTipText = "Tool 6"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "Tool 7"
        Me.ToolStripButton7.ToolTipText = "Tool 7"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'NewPassengerToolStripButton
        '
        Me.NewPassengerToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewPassengerToolStripButton.Image = CType(resources.GetObject("NewPassengerToolStripButton.Image"), System.Drawing.Image)
        Me.NewPassengerToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewPassengerToolStripButton.Name = "NewPassengerToolStripButton"
        Me.NewPassengerToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewPassengerToolStripButton.Text = "New Passenger"
        Me.NewPassengerToolStripButton.ToolTipText = "New &Passenger"
        '
        'NewSalutationToolStripButton
        '
        Me.NewSalutationToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewSalutationToolStripButton.Image = CType(resources.GetObject("NewSalutationToolStripButton.Image"), System.Drawing.Image)
        Me.NewSalutationToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewSalutationToolStripButton.Name = "NewSalutationToolStripButton"
        Me.NewSalutationToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewSalutationToolStripButton.Text = "New Salutation"
        Me.NewSalutationToolStripButton.ToolTipText = "New Salutation"
        '
        'NewAircraftToolStripButton
        '
        Me.NewAircraftToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewAircraftToolStripButton.Image = CType(resources.GetObject("NewAircraftToolStripButton.Image"), System.Drawing.Image)
        Me.NewAircraftToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewAircraftToolStripButton.Name = "NewAircraftToolStripButton"
        Me.NewAircraftToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewAircraftToolStripButton.Text = "New Aircraft"
        Me.NewAircraftToolStripButton.ToolTipText = "New &Aircraft"
        '
        'NewFlightToolStripButton
        '
        Me.NewFlightToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewFlightToolStripButton.Image = CType(resources.GetObject("NewFlightToolStripButton.Image"), System.Drawing.Image)
        Me.NewFlightToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewFlightToolStripButton.Name = "NewFlightToolStripButton"
        Me.NewFlightToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewFlightToolStripButton.Text = "New Flight"
        Me.NewFlightToolStripButton.ToolTipText = "New &Flight"
        '
        'NewRouteToolStripButton
        '
        Me.NewRouteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewRouteToolStripButton.Image = CType(resources.GetObject("NewRouteToolStripButton.Image"), System.Drawing.Image)
        Me.NewRouteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewRouteToolStripButton.Name = "NewRouteToolStripButton"
        Me.NewRouteToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewRouteToolStripButton.Text = "New Route"
        Me.NewRouteToolStripButton.ToolTipText = "New &Route"
        '
        'NewCountryToolStripButton
        '
        Me.NewCountryToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewCountryToolStripButton.Image = CType(resources.GetObject("NewCountryToolStripButton.Image"), System.Drawing.Image)
        Me.NewCountryToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewCountryToolStripButton.Name = "NewCountryToolStripButton"
        Me.NewCountryToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewCountryToolStripButton.Text = "New Country"
        Me.NewCountryToolStripButton.ToolTipText = "New &Country"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'NewLocationToolStripButton
        '
        Me.NewLocationToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewLocationToolStripButton.Image = CType(resources.GetObject("NewLocationToolStripButton.Image"), System.Drawing.Image)
        Me.NewLocationToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewLocationToolStripButton.Name = "NewLocationToolStripButton"
        Me.NewLocationToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewLocationToolStripButton.Text = "New Location"
        Me.NewLocationToolStripButton.ToolTipText = "New &Location"
        '
        'NewRoleToolStripButton
        '
        Me.NewRoleToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewRoleToolStripButton.Image = CType(resources.GetObject("NewRoleToolStripButton.Image"), System.Drawing.Image)
        Me.NewRoleToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewRoleToolStripButton.Name = "NewRoleToolStripButton"
        Me.NewRoleToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewRoleToolStripButton.Text = "New Role"
        Me.NewRoleToolStripButton.ToolTipText = "New &Role"
        '
        'AircraftFlightsToolStripButton
        '
        Me.AircraftFlightsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AircraftFlightsToolStripButton.Image = CType(resources.GetObject("AircraftFlightsToolStripButton.Image"), System.Drawing.Image)
        Me.AircraftFlightsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AircraftFlightsToolStripButton.Name = "AircraftFlightsToolStripButton"
        Me.AircraftFlightsToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AircraftFlightsToolStripButton.Text = "Aircraft && Flights"
        Me.AircraftFlightsToolStripButton.ToolTipText = "Aircraft && Flights"
        '
        'FlightsMontionsToolStripButton
        '
        Me.FlightsMontionsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FlightsMontionsToolStripButton.Image = CType(resources.GetObject("FlightsMontionsToolStripButton.Image"), System.Drawing.Image)
        Me.FlightsMontionsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FlightsMontionsToolStripButton.Name = "FlightsMontionsToolStripButton"
        Me.FlightsMontionsToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FlightsMontionsToolStripButton.ToolTipText = "Flights && Montions"
        '
        'SalutaPeopleToolStripButton
        '
        Me.SalutaPeopleToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SalutaPeopleToolStripButton.Image = CType(resources.GetObject("SalutaPeopleToolStripButton.Image"), System.Drawing.Image)
        Me.SalutaPeopleToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SalutaPeopleToolStripButton.Name = "SalutaPeopleToolStripButton"
        Me.SalutaPeopleToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SalutaPeopleToolStripButton.ToolTipText = "Saluta && People"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton19.ToolTipText = "Tool 19"
        '
        'AddItem10ToolStripButton
        '
        Me.AddItem10ToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddItem10ToolStripButton.Image = CType(resources.GetObject("AddItem10ToolStripButton.Image"), System.Drawing.Image)
        Me.AddItem10ToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddItem10ToolStripButton.Name = "AddItem10ToolStripButton"
        Me.AddItem10ToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AddItem10ToolStripButton.ToolTipText = "New §"
        '
        'TasageFlightsToolStripButton
        '
        Me.TasageFlightsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TasageFlightsToolStripButton.Image = CType(resources.GetObject("TasageFlightsToolStripButton.Image"), System.Drawing.Image)
        Me.TasageFlightsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TasageFlightsToolStripButton.Name = "TasageFlightsToolStripButton"
        Me.TasageFlightsToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.TasageFlightsToolStripButton.ToolTipText = "Tasage Flights"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Help"
        Me.HelpToolStripButton.ToolTipText = "Help"
        '
        'MainForm2
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1461, 650)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.ToolStatusStrip)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.HelpProvider1.SetHelpKeyword(Me, "SWIFTeLogbook.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MinimumSize = New System.Drawing.Size(532, 352)
        Me.Name = "MainForm2"
        Me.Opacity = 0
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "SWIFTe Logbook"
        CType(Me.AircraftDS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AircraftDS2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStatusStrip.ResumeLayout(False)
        Me.ToolStatusStrip.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
