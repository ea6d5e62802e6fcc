Imports System.IO

Public Class Registration
    Private userName As String
    Private activationCode As String

    Private Sub Registration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim instructions As String

        ' Create text, including URL

        instructions = "{\rtf1\fbidis\ansi\ansicpg1252\deff0\deflang2057\deflangfe2057{\fonttbl{\f0\fswiss\fprq2\fcharset0" _
                    & " Calibri;}{\f1\fswiss\fprq2\fcharset0 Tahoma;}}{\colortbl ;\red255\green0\blue0;\red0\green0\blue" _
                    & "255;}\viewkind4\uc1\pard\ltrpar\sa200\f0\fs22 You need to register with Lanrolix Ltd to use this" _
                    & " program\par\cf1\fs20 Registration is absolutely FREE!\par\pard\ltrpar\cf0 Go to \cf2\ul\f1 <http:" _
                    & "//www.lanrolix.com/webreg.aspx>\cf0\ulnone\f0  or click on the registration page button below\par" _
                    & "\par Enter your Name and Email address, and then click on the Submit button\par" _
                    & "\par The Name will used to personalise logbooks and printouts\par" _
                    & "\par An email containing the activation code will be sent to the address provided.\par\par From the" _
                    & " email, copy and paste the Username and Activation Code into the spaces below, and then click on" _
                    & " the Validate button.\par}"

        rtbInstructions.Rtf = instructions
    End Sub

    Private Sub RTBinstructions_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles rtbInstructions.LinkClicked
        Try
            Try
                Process.Start(New ProcessStartInfo With {.UseShellExecute = True, .FileName = "http://www.lanrolix.com/WebReg.aspx?Name=" & Trim(txtName.Text) & " "})
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try

    End Sub

    Private Sub ButReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButReg.Click
        Try
            Process.Start(New ProcessStartInfo With {.UseShellExecute = True, .FileName = "http://www.lanrolix.com/WebReg.aspx?Name=" & Trim(txtName.Text) & " "})
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    ' Event handler for 'Validate' button
    Private Sub ButValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButValidate.Click
        Dim i As Integer
        Const maxUsers As Integer = 3
        Dim strLicensee As String
        Dim strName As String

        Dim MyID As Integer
        Dim licenseType As String = ""

        ' This button initially reads "Validate". Once the license has been validated
        '     the text changes to "Close". The following will only occur before the license
        '     has been validated.
        If ButValidate.Text = "Close" Then
            Call Me.Close()
            Exit Sub
        End If

        Try
            LabResult.Text = "Validating"
            ButValidate.Enabled = False
            strName = txtName.Text.Trim()
            strLicensee = txtActCode.Text.Trim()
            ' EncryptName output is also trimmed of "=", so a code pasted with or without its
            ' trailing "=" characters still matches.
            strLicensee = strLicensee.TrimEnd("="c)

            ' First, we will test for a valid license and display them. If the license
            '     key entered is not valid, then a beep sounds at the end of the
            '     for loop, and a warning message is displayed.
            For i = 0 To maxUsers

                ' Find out if the license key entered is valid. If so, display the license
                '     holder and license type, and fill the label.
                If logbookMod.EncryptName(Format(i, "00") & strName).TrimEnd("="c) = strLicensee Then

                    ' Prefixes "00" to "03" are tried in turn; e.g. for name "A Pilot" and i = 2
                    ' the string encrypted is "02A Pilot". A match on "00" passes but leaves
                    ' licenseType empty.
                    LabResult.Text = "Username '" & strName & "' has PASSED validation." & ControlChars.CrLf

                    MyID = i

                    Select Case MyID
                        Case 1
                            licenseType = "Evaluation."
                        Case 2
                            licenseType = "Beta Tester"
                        Case 3
                            licenseType = "Full Retail."
                    End Select
                    ' Display License information.
                    LabResult.Text &= licenseType
                    ' Code loops until it finds a blank License value.
                    i = 0

                    ' We loop here to find a blank slot. If the list is not full, then
                    '     i will point to a blank.
                    Try
                        ' i is reused here as a slot index. This does not disturb the For loop,
                        ' because every path after a match ends in Exit Sub. If the scan runs past
                        ' the last entry, the exception is swallowed and i is left one past the
                        ' end.
                        While My.Settings.UserLicenses(i) <> ""
                            i = i + 1
                        End While
                    Catch
                    End Try

                    ' Saving this information to file.
                    Dim sf As String
                    ' The two-digit slot number is both the list index and the file suffix; e.g.
                    ' slot 2 gives USER02.LIC.
                    sf = Format(i, "00")
                    My.Settings.UserLicenses.Insert(CInt(sf), Trim(strLicensee))
                    My.Settings.UserNames.Insert(CInt(sf), Trim(strName))

                    RegisterUser(Trim(strName))

                    ' The Registration folder must already exist, otherwise the outer Catch shows
                    ' "Check Values before Validating". By then the settings and RegisterUser have
                    ' already been updated.
                    Using sw As StreamWriter = File.CreateText(Environment.GetFolderPath(
                            Environment.SpecialFolder.MyDocuments) & "\My Logbooks\Registration\USER" _
                            & sf & ".LIC")
                        sw.WriteLine(strLicensee)
                        sw.WriteLine(strName)
                        sw.Close()
                    End Using

                    rtbInstructions.Enabled = False
                    txtName.Enabled = False
                    txtActCode.Enabled = False
                    ' From here the button only closes the form, as checked at the top of this
                    ' handler.
                    ButValidate.Text = "Close"
                    ButValidate.Enabled = True
                    ButReg.Enabled = False
                    Exit Sub

                End If

            Next i

            ' This is reached only when none of the four prefixes matched.
            Beep()

            LabResult.Text = "Username '" & strName & "' has FAILED validation. " & _
                    "Check values entered!"

        Catch
            LabResult.Text = "Check Values before Validating"
        End Try

        ' A success exits early, so this only re-enables the button after a failure or an
        ' exception.
        ButValidate.Enabled = True

    End Sub
End Class
