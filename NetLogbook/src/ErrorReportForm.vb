' Shows an exception report dialog with two ways out: dismiss it, or send a report through the
' default mail client. Both buttons save the never-report checkbox to settings before the dialog
' closes. The report body combines version, OS, process bitness, UI culture and the exception into
' one line, which is then escaped into a mailto link. ReportedException must be set before Send is
' clicked, because the body builder reads it.
Imports System.Text

''' <summary>
''' Modal error dialog; the caller sets ReportedException before showing it. MainForm2's support
''' command opens it by this name (the file keeps its first name).
''' </summary>
Public NotInheritable Class SupportDialog
    Private _reportedException As System.Exception
    Private _isFirstRun As Boolean = True

    ''' <summary>
    ''' Event data bundling an error with a never-report flag and a handled flag; its fields are
    ''' public and writable, so any holder can change them after construction.
    ''' </summary>
    Friend NotInheritable Class ReportEventArgs
        Inherits EventArgs
        Public NeverReport As Boolean
        Public ReportedError As System.Exception
        Public Handled As Boolean
        Public Sub New(neverReport As Boolean, reportedError As Exception, handled As Boolean)
            Me.NeverReport = neverReport
            Me.ReportedError = reportedError
            Me.Handled = handled
        End Sub
    End Class

    Private Sub ErrorReportForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Button1.Focus()
        ' Uses the label's designer text as a composite format string, so a {0} placeholder in it
        ' receives the local time at load.
        Me.lblException.Text = String.Format(Me.lblException.Text, DateTime.Now())
        ' Starts the link at the notice label's right edge so the link follows the notice text on
        ' the same line.
        Me.FolderLink.Left = Me.DataNoticeLabel.Right
    End Sub

    '*******  catch down LinkClick and open the log path
    Private Sub FolderLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles FolderLink.LinkClicked
        Try
            Dim startCommand As New System.Diagnostics.ProcessStartInfo
            Dim startProcess As System.Diagnostics.Process
            ' Shell execution lets a folder path open in the file browser instead of being run as
            ' a program.
            startCommand.UseShellExecute = True
            startCommand.FileName = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\"
            startProcess = System.Diagnostics.Process.Start(startCommand)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "Error")
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Saving here makes the checkbox choice persist across runs even when no report is sent.
        My.Settings.NeverReport = Me.NeverReportCheckBox.Checked
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub BtnSendErrorReport_Click(sender As Object, e As EventArgs) Handles SendButton.Click
        My.Settings.NeverReport = Me.NeverReportCheckBox.Checked
        My.Settings.Save()
        Try
            ' The body is percent-escaped so spaces and symbols survive inside the mailto URI; any
            ' exception from Process.Start, such as no mailto handler, falls into the catch.
            Dim body As String = MakeExceptionBody()
            '*************MailTo command
            System.Diagnostics.Process.Start("mailto:errors@logbook.example?subject=SwiftE exception report&body=" & Uri.EscapeDataString(body))
        Catch exce As Exception
            MessageBox.Show("Unable to show e-mail application. Is a default e-mail client installed?" + Environment.NewLine +
                            "Please install a default for SMTP e-mail. A copy of this error report has been copied to the clipboard and can" &
                            " be directly pasted into your e-mail." & vbCrLf &
                            "If Windows asks you to choose a program to open mailto: links with then you have yet to install a compatible program." &
                            "If you do not have e-mail software installed when love to hear from you. You should probably consider obtaining and installing e-mail " &
                            "software compatible with the SMTP email protocol as you are likely to experience the need for it at some point." & vbCrLf &
                            "For your convenience we have generated an error report and saved it in the Open SwiftE logbook folder" & vbCrLf &
                            " located at " + Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\", "No Default E-mail", MessageBoxButtons.OK)
        End Try
        ' Closes whether or not the mail client launched.
        Me.Close()
    End Sub

    Private Function MakeExceptionBody() As String
        Dim sb As New StringBuilder
        sb.AppendLine("SwiftE logbook version: " & Me.ProductVersion)
        sb.AppendLine(My.Computer.Info.OSFullName)
        ' IntPtr.Size reflects the running process, so a 32-bit process on 64-bit Windows reports
        ' x86.
        If IntPtr.Size = 8 Then
            sb.Append("x64 system. ")
        Else
            sb.Append("x86 system. ")
        End If

        ' With the x64/x86 fragment appended first, this line reads e.g. "x64 system. Windows
        ' Version: 10.0..., UI Culture: ".
        sb.AppendLine("Windows Version: " & My.Computer.Info.OSVersion & ", UI Culture: ")
        sb.AppendLine(My.Computer.Info.InstalledUICulture.EnglishName)
        sb.AppendLine(Me.ReportedException.ToString.Replace(Environment.NewLine, " "))
        sb.AppendLine(Me.ReportedException.StackTrace.ToString.Replace(Environment.NewLine, " "))
        ' Flattens the AppendLine breaks too, so the whole report becomes a single space-separated
        ' line.
        Return sb.ToString.Replace(Environment.NewLine, " ")
    End Function

    Public Property ReportedException() As System.Exception
        Get
            Return _reportedException
        End Get
        Set(value As System.Exception)
            _reportedException = value
        End Set
    End Property

    Public Property IsFirstRun() As Boolean
        Get
            Return Me._isFirstRun
        End Get
        Set(value As Boolean)
            Me._isFirstRun = value
        End Set
    End Property

End Class
