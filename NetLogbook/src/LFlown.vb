''' <summary>
''' Lists, in a rich text box, when each aircraft make or each registration was last flown, using
''' the latest ata value per group from Log_Entry joined to aircraft. On load the form restores its
''' saved position and size. It then creates a command and data adapter by type name from asm35,
''' links them, and runs the report that matches the checked radio button. Clicking a radio button
''' reruns that report. ByType and ByReg share one command, adapter and dataset, so Load must create
''' these before either report runs. Closing saves the window bounds back to settings.
''' </summary>
Public Class LFlown
    ''' <summary>
    ''' Both are declared without a type, so they are Object and every call on them is late bound;
    ''' they stay Nothing until Load fills them.
    ''' </summary>
    Dim LFlownCom, LFlownDA
    Dim dsLFlown As New DataSet("DSLog_Entry")
    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub
    'This procedure display last flight information by Type
    Private Sub ByType()
        Dim str As String

        ' Gives one row per make, oldest last flight first; makes that begin with an asterisk are
        ' left out.
        str = "SELECT aircraft.make, max(ata) as Mdate FROM (Log_Entry inner join aircraft on log_entry.reg=aircraft.registration) where make not like '*%' " & _
                           "GROUP BY make ORDER BY MDate"
        LFlownCom.CommandText = str
        LFlownCom.CommandType = CommandType.Text
        LFlownCom.Connection = LogEntryCon
        ' The dataset is shared by both reports, so clearing it before Fill stops rows from an
        ' earlier run from piling up.
        dsLFlown.Clear()
        LFlownDA.Fill(dsLFlown)

        Dim i As Integer
        Dim flown As String
        Dim flownDT As Date
        Dim flownDays As Integer
        ' The box stays hidden while lines are appended and is shown again once all rows are
        ' written.
        RtxtLFlown.Visible = False
        RtxtLFlown.Text = ""

        For i = 0 To dsLFlown.Tables(0).Rows.Count - 1
            flown = dsLFlown.Tables(0).Rows(i).Item("make") & ""
            flownDT = dsLFlown.Tables(0).Rows(i).Item("Mdate")
            flown = flown & vbTab & Format(flownDT, "Short Date")
            ' Counts whole days from the last flight to now, e.g. three days back gives 3, shown
            ' as "3 days ago"; 0 and 1 get words instead.
            flownDays = CInt(DateDiff(DateInterval.Day, flownDT, Now))
            If flownDays = 0 Then
                flown = flown & vbTab & "Today" & vbCrLf
            ElseIf flownDays = 1 Then
                flown = flown & vbTab & "Yesterday" & vbCrLf
            Else
                flown = flown & vbTab & CStr(flownDays) & vbTab & "days ago" & vbCrLf
            End If
            Me.RtxtLFlown.Text &= flown
        Next
        Me.RtxtLFlown.SelectAll()
        ' Tab stops only apply to the selected text, hence SelectAll first and Select(0, 0) after,
        ' which drops the highlight and puts the caret at the start.
        Me.RtxtLFlown.SelectionTabs = New Integer() {80, 120, 150, 210}
        Me.RtxtLFlown.Select(0, 0)
        Me.RtxtLFlown.Visible = True
    End Sub
    'This procedure display last flight information by Registration
    Private Sub ByReg()
        Dim str As String
        str = "SELECT log_entry.reg, max(ata)as Mdate FROM(Log_Entry inner join aircraft on log_entry.reg=aircraft.registration) where make not like '*%' " & _
                     " GROUP BY reg, make ORDER BY MDate"
        LFlownCom.CommandText = str
        LFlownCom.CommandType = CommandType.Text
        LFlownCom.Connection = LogEntryCon
        dsLFlown.Clear()
        LFlownDA.Fill(dsLFlown)
        Dim i As Integer
        Dim flown As String
        Dim flownDT As Date
        Dim flownDays As Integer
        RtxtLFlown.Visible = False
        RtxtLFlown.Text = ""
        For i = 0 To dsLFlown.Tables(0).Rows.Count - 1
            ' This extra tab puts two tabs before the date, matching this report's narrower tab
            ' stops.
            flown = dsLFlown.Tables(0).Rows(i).Item("reg") & vbTab
            flownDT = dsLFlown.Tables(0).Rows(i).Item("Mdate")
            flown = flown & vbTab & Format(flownDT, "short date")
            flownDays = CInt(DateDiff(DateInterval.Day, flownDT, Now))
            If flownDays = 0 Then
                flown = flown & vbTab & "Today" & vbCrLf
            ElseIf flownDays = 1 Then
                flown = flown & vbTab & "Yesterday" & vbCrLf
            Else
                flown = flown & vbTab & Int(flownDays) & vbTab & "days ago" & vbCrLf
            End If
            Me.RtxtLFlown.Text &= flown
        Next
        Me.RtxtLFlown.SelectAll()
        Me.RtxtLFlown.SelectionTabs = New Integer() {60, 100, 130, 190}
        Me.RtxtLFlown.Select(0, 0)
        Me.RtxtLFlown.Visible = True
    End Sub

    Private Sub RadType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadType.Click
        ByType()
    End Sub

    Private Sub RadReg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadReg.Click
        ByReg()
    End Sub

    Private Sub LFlown_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' When the form is minimized or maximized, RestoreBounds keeps the normal-size position
        ' and size for the next load.
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.LFlownLocation = Me.Location
            My.Settings.LFlownSize = Me.Size
        Else
            My.Settings.LFlownLocation = Me.RestoreBounds.Location
            My.Settings.LFlownSize = Me.RestoreBounds.Size
        End If
        My.Settings.Save()
    End Sub

    Private Sub LFlown_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = My.Settings.LFlownLocation
        Me.Size = My.Settings.LFlownSize

        LFlownCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
        LFlownDA = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeDataAdapter")
        ' Fill runs whatever text the shared command holds at that moment.
        LFlownDA.SelectCommand = LFlownCom
        ' If neither button is checked, the box stays empty until one is clicked.
        If RadType.Checked Then
            ByType()
        ElseIf RadReg.Checked Then
            ByReg()
        End If
    End Sub
End Class
