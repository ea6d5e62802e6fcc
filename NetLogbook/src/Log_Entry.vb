' A Windows form with a date picker, a registration combo box, crew, route and remarks fields, and
' grids of time boxes. It also declares the state its handlers share. The constructor runs the
' base Form setup and then InitializeComponent, and every control field stays Nothing until that
' call assigns it. Dispose releases the designer's component container before base disposal. The
' datasets and lists are built with each form instance, while the Object-typed database fields
' start as Nothing until something assigns them.
Imports System.Threading
Imports System.Data.Common
Imports System.Collections.Generic
Imports System.ComponentModel
Partial Public Class Log_Entry
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Public Sub New()
        ' The base Form must be constructed before InitializeComponent adds child controls and
        ' sets their properties on it.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a different control
    ''' to a field moves the handlers to the new instance.
    ''' </summary>
    Friend WithEvents LabNight1 As System.Windows.Forms.Label
    Friend WithEvents LabDay1 As System.Windows.Forms.Label
    Friend WithEvents LabTBS1 As System.Windows.Forms.Label
    Friend WithEvents ButCapt As System.Windows.Forms.Button
    Friend WithEvents ButCo As System.Windows.Forms.Button
    Friend WithEvents ToolTipAcftType As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Unlike the control fields, this DataSet is neither WithEvents nor created with New, so it is
    ''' Nothing until assigned.
    ''' </summary>
    Private DsLogEntry1 As System.Data.DataSet

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call. On the finalizer path
        ' (disposing False) they are skipped, because they may already have been finalized.
        If disposing Then
            ' The container can be Nothing when no designer component required one, so the guard
            ' avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs on both paths and tears down the window handle and the child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As IContainer

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DTPdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents CBregistration As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCaptain As System.Windows.Forms.TextBox
    Friend WithEvents TxtP2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TxtNav As System.Windows.Forms.TextBox
    Friend WithEvents ButFwdEnd As System.Windows.Forms.Button
    Friend WithEvents ButFwdOne As System.Windows.Forms.Button
    Friend WithEvents ButBackOne As System.Windows.Forms.Button
    Friend WithEvents ButBackStart As System.Windows.Forms.Button
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButTo As System.Windows.Forms.Button
    Friend WithEvents ButFrom As System.Windows.Forms.Button
    Friend WithEvents ButAircraft As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtFrom As System.Windows.Forms.TextBox
    Friend WithEvents TxtTo As System.Windows.Forms.TextBox
    Friend WithEvents ButGoto As System.Windows.Forms.Button
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents ButAdd As System.Windows.Forms.Button
    Friend WithEvents ButDelete As System.Windows.Forms.Button
    Friend WithEvents ButEdit As System.Windows.Forms.Button
    Friend WithEvents ButUpdate As System.Windows.Forms.Button
    Friend WithEvents TxtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents ButSwap As System.Windows.Forms.Button
    Friend WithEvents ButLocal As System.Windows.Forms.Button
    Friend WithEvents LabTBS As System.Windows.Forms.Label
    Friend WithEvents LabDay As System.Windows.Forms.Label
    Friend WithEvents LabNight As System.Windows.Forms.Label
    Friend WithEvents TxtLd As System.Windows.Forms.TextBox
    Friend WithEvents TxtLn As System.Windows.Forms.TextBox
    Friend WithEvents TxtTOn As System.Windows.Forms.TextBox
    Friend WithEvents TxtTOd As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CBApproach As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButInst As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButDual As System.Windows.Forms.Button
    Friend WithEvents ButP2 As System.Windows.Forms.Button
    Friend WithEvents ButP1s As System.Windows.Forms.Button
    Friend WithEvents ButP1 As System.Windows.Forms.Button
    Friend WithEvents ToolTipFrom As ToolTip
    Friend WithEvents ToolTipTo As ToolTip
    Friend WithEvents LabGCdist As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ButHandling As System.Windows.Forms.Button
    ''' <summary>
    ''' TBatd and TBata are plain DateTimePickers even though they share the TB prefix with the
    ''' TimeBox fields below, so they expose Value rather than the TimeBox members.
    ''' </summary>
    Friend WithEvents TBatd As System.Windows.Forms.DateTimePicker
    Friend WithEvents TBata As System.Windows.Forms.DateTimePicker
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents TBdp1 As TimeBox.TimeBox
    Friend WithEvents TBnins As TimeBox.TimeBox
    Friend WithEvents TBnd As TimeBox.TimeBox
    Friend WithEvents TBnp2 As TimeBox.TimeBox
    Friend WithEvents TBnp1s As TimeBox.TimeBox
    Friend WithEvents TBnp1 As TimeBox.TimeBox
    Friend WithEvents TBdins As TimeBox.TimeBox
    Friend WithEvents TBdd As TimeBox.TimeBox
    Friend WithEvents TBdp2 As TimeBox.TimeBox

#End Region


#Region "Variables"

    ''' <summary>
    ''' All four datasets are created with the form, so they start empty with zero tables but are
    ''' never Nothing, and tables can be added to them without a null check.
    ''' </summary>
    Dim dsAirfield As New DataSet
    Dim dsDAircraft As New DataSet
    Dim dsAcft As New DataSet
    Dim dsname As New DataSet
    Dim gcrw1 As String          'full crewnumber, name and initials
    Dim gcrw2 As String          'as above if 250/P2, otherwise nothing
    Dim gafd1 As String          'set in TxtFrom and TxtTo processes and in Retrieve()
    Dim gafd2 As String
    ''' <summary>
    ''' As a Long, allo defaults to 0 until code assigns it, so a read before assignment gives row 0
    ''' rather than an error.
    ''' </summary>
    Dim allo As Long  'variable for the rownumber because rownumber function wont work with this program
    Dim Gtype As String         'aircraft type
    ''' <summary>
    ''' These lists start empty rather than Nothing, so Count is 0 and iterating over them is
    ''' harmless before anything is added.
    ''' </summary>
    Dim nameP1 As New List(Of String)   'to retrieve the crewname that match the typed initials
    Dim nameP2 As New List(Of String)
    Dim app As New List(Of String)
    'Declare other variables for databases
    Dim LogCom As Object
    ''' <summary>
    ''' Because these command and adapter fields are typed Object, member calls on them bind at run
    ''' time. The compiler only allows that with Option Strict Off, and a wrong member or type
    ''' surfaces then as an exception instead of a build error.
    ''' </summary>
    Dim DnameDA As Object
    Dim SqlCeDAlogEntry As Object  'to be datasetcommand with args
    Dim SqlCeSelectCommand1 As Object
    Dim sqlbuilder1 As Object
    Dim AfldCom As Object
    Dim AfdDA As Object
    Dim DAcftCom As Object
    Dim DAcftDA As Object
    Dim AcftCom As Object
    Dim AcftDA As Object

#End Region
End Class
