Imports System.IO
Imports System.Drawing.Printing

Partial Public NotInheritable Class MainForm2
    Inherits Form
    Private _lastPrintDateText As String
    Private _printControl As Object
    Private _tempFilePath As String

    Private Sub OnPrintEnded(sender As Object, e As PrintEventArgs) Handles PrintDocument1.EndPrint
        CallByName(AppHelpers.GetStylesConnection(), StackGuard.cr(-1286653065), CallType.Method)
        If SettingsAccess.Settings.Pflights = StackGuard.cr(-1286639289) Then
            ' Set False during the prompt, restored after it.
            If _printControl IsNot Nothing Then CallByName(_printControl, StackGuard.cr(-1286729225), CallType.Let, False)
            If _lastPrintDateText IsNot Nothing Then
                If MessageBox.Show(StackGuard.cr(-1286729472), StackGuard.cr(-1286729425), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' CDate parses with the current culture and throws if the text is not a date.
                    SettingsAccess.Settings.LastPrintedDate = CDate(_lastPrintDateText)
                    SettingsAccess.Settings.Save()
                End If
            End If
            If _printControl IsNot Nothing Then CallByName(_printControl, StackGuard.cr(-1286729412), CallType.Let, True)
        End If
        If SettingsAccess.Settings.pAirfieldOrder <> StackGuard.cr(-1286654275) Then
            Dim strtosearch As String = CStr(CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286631723), CallType.Get))
            Dim searchStringIndex As Integer = strtosearch.IndexOf(StackGuard.cr(-1286651264))
            Dim searchStringIndex2 As Integer = strtosearch.IndexOf(StackGuard.cr(-1286609502))
            ' Keeps text up to and including the first character of the first marker, then from
            ' the second marker on, so Book replaces what lies between. For example, markers at 4
            ' and 10 keep 0–4 and 10 onward. A missing first marker keeps nothing before; a
            ' missing second one throws.
            Dim prefix As String = strtosearch.Substring(0, searchStringIndex + 1)
            Dim suffix As String = strtosearch.Substring(searchStringIndex2)
            strtosearch = prefix & SettingsAccess.Settings.Book & suffix
            CallByName(AppHelpers.GetLogbookConnection(), StackGuard.cr(-1286631723), CallType.Let, strtosearch)
            SettingsAccess.Settings.pAirfieldOrder = String.Empty
            ' Deleting a missing file does not throw.
            File.Delete(_tempFilePath)
        End If
    End Sub

End Class
