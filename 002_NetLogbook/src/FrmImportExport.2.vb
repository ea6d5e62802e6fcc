Imports System.Data.OleDb
Imports System.Windows.Forms
Partial Public Class FrmImportExport
    Inherits System.Windows.Forms.Form



    Private Sub FrmImportExport_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Minimized or maximized windows report a position that is not the restorable one, so
        ' RestoreBounds supplies the normal-state location.
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.ImportExportLocation = Me.Location
        Else
            My.Settings.ImportExportLocation = Me.RestoreBounds.Location
        End If
        ' Without Save the position would be lost when the program exits.
        My.Settings.Save()
    End Sub

    Private Sub FrmImportExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = My.Settings.ImportExportLocation
        ' Keeps only the logbook file's folder, e.g. C:\Logs\book.sdf gives C:\Logs.
        loc = My.Settings.Book
        Dim f As New System.IO.FileInfo(loc)
        loc = f.DirectoryName

        ' These fields are typed Object and built by type name, so every member access below is
        ' late-bound and a misspelled member fails only at run time.
        SQLceDAbook = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        SQLceDasim = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        SQLceDAaircraft = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        OleDbSelectCommand3 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        sqlbuilder3 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommandBuilder")
        OleDbSelectCommand1 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        sqlbuilder1 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommandBuilder")
        OleDbSelectCommand2 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        sqlbuilder2 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommandBuilder")
        OleDbSelectCommand1 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        OleDbSelectCommand2 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        OleDbSelectCommand3 = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")


        With OleDbSelectCommand1
            ' [from] and [to] are bracketed because FROM and TO are SQL reserved words.
            .CommandText = "SELECT App, ata, atd, dd, dp1, dp1s, dp2, [from], FromID, ID, IFR, InstD, " & _
            "InstN, LAday, LAnight, nd, np1, np1s, np2, other, p1,  p2, reg, remarks, [to], " & _
            "TOday, ToID, TOnight, Xctry FROM log_entry ORDER BY atd"

        End With
        SQLceDAbook.SelectCommand = OleDbSelectCommand1

        With OleDbSelectCommand2
            .CommandText = "SELECT ID, make, stime, practice, SimDate, Instructor, SimPartner FROM sim"
        End With
        SQLceDasim.SelectCommand = OleDbSelectCommand2

        With OleDbSelectCommand3
            .CommandText = "SELECT Category, Class, Crew, EngModel, EngNo, EngSize, EngType, Instruments, " & _
            "make, MTOM, Press, Prop, registration, UC, Use, WingNo, Wing Posn, WingShape " & _
             "FROM aircraft"
        End With
        SQLceDAaircraft.SelectCommand = OleDbSelectCommand3


        ' Each builder derives insert, update and delete commands from its adapter's
        ' SelectCommand, so the column lists above also define what gets written.
        sqlbuilder1.DataAdapter = SQLceDAbook
        sqlbuilder2.DataAdapter = SQLceDasim
        sqlbuilder3.DataAdapter = SQLceDAaircraft
    End Sub
    
    ' A workbook with the Flights, Simulator and Aircraft sheets and their headers: AppHelpers.ExportWorkbook.
    Private Sub CreateXLS(ByVal fileName As String, ByVal version As Integer, ByVal xlApp As Object, ByVal xlBook As Object, ByVal xlSheet As Object)
        ExportWorkbook(fileName, version, xlApp, xlBook, xlSheet)
    End Sub
End Class
