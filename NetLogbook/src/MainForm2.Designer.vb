<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class MainForm2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        RecentBooks = New String(5) {}
        _expiryReminders = New DataSet : _licenseData = New DataSet
        InitializeComponent()
        btnUpdtFiles = Far911ToolStripMenuItem
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents AircraftDS1 As System.Data.DataSet
    Friend WithEvents AircraftDS2 As System.Data.DataSet
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents LinkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewPassengerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewAircraftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewFlightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewRouteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewCountryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewLocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewRoleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewFlightNoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewSalutationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddItem11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddItem14ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AircraftFlightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlightsNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlightsMontionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalutaPeopleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddItem10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LicenseInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartnersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TasageFlightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSubMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSubItem1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSubItem2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CrewFlightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttachMontionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AttachDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileItem6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileItem7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileItem9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileItem10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileItem11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileItem16ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObtainingUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Far911ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SerialNumbersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NewDatabaseToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenDatabaseToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AttachDocumentToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AttachDatabaseToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditDatabaseToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewPassengerToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewSalutationToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewAircraftToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewFlightToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewRouteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewCountryToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewLocationToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewRoleToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AircraftFlightsToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FlightsMontionsToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SalutaPeopleToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents AddItem10ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TasageFlightsToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton

End Class
