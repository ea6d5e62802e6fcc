''' <summary>
''' Lets a user enter a name and a license key, checks the key against three codes computed from the
''' name, and on a match stores the name and key in settings and in a new numbered file under the
''' Personal folder. The Load handler fills the info box. The link and the Buy button both open a
''' shell target built around the trimmed name. ValidateButton_Click computes the codes and hands
''' any match to MainLicenceSetup, which locks the inputs and relabels the Validate button so that
''' its next click closes the form.
''' </summary>
Public NotInheritable Class ActivationForm

    Private ReadOnly ClassName As String
    Private ReadOnly Key As String


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

    End Sub

    Private Sub ActivationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs
    ) Handles MyBase.Load

        ' The info box takes this as rich text, so the returned string must be RTF markup.
        InfoTextBox.Rtf = StackGuard.GetString(-1286686712)
    End Sub

    Private Sub InfoTextBox_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs
    ) Handles InfoTextBox.LinkClicked
        Try
            Try
                Dim s As Process = New Process
                s.StartInfo.UseShellExecute = True
                ' The trimmed name sits between two fixed parts, and the shell opens whatever
                ' target results; inner spaces in the name are kept as typed.
                s.StartInfo.FileName = StackGuard.GetString(-1286684696) & Trim(UserNameBox.Text) & StackGuard.GetString(-1286636050)
                s.Start()
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString, String.Empty, MessageBoxButtons.OK)
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, String.Empty, MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub BuyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs
    ) Handles BuyButton.Click
        Try
            Dim s As Process = New Process
            s.StartInfo.UseShellExecute = True
            s.StartInfo.FileName = StackGuard.GetString(-1286684696) & Trim(UserNameBox.Text) & StackGuard.GetString(-1286636050)
            s.Start()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, String.Empty, MessageBoxButtons.OK)
        End Try
    End Sub


    Private Sub ValidateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs
    ) Handles ValidateButton.Click

        ' MainLicenceSetup sets this same text after a match, which turns the button into a close
        ' button.
        If ValidateButton.Text = StackGuard.GetString(-1286665711) Then
            Me.Close()
        Else

            Try
                StatusLabel.Text = StackGuard.GetString(-1286684902)

                'Disable the Validate button
                ValidateButton.Enabled = False

                Dim str As String = UserNameBox.Text.Trim
                Dim myKey As String = LicenseKeyBox.Text.Trim
                ' Trailing '=' characters are dropped from the key and from each computed code, so
                ' a key typed with or without its padding still compares equal.
                myKey = myKey.TrimEnd("="c)

                ' Each code encrypts a different fixed prefix joined to the name; Select Case True
                ' takes the first equal code, so the case order decides which message is passed
                ' on.
                Dim SetupCode As String = AppHelpers.EncryptText(StackGuard.GetString(-1286727555) & str).TrimEnd("="c)
                Dim EmailCode As String = AppHelpers.EncryptText(StackGuard.GetString(-1286727564) & str).TrimEnd("="c)
                Dim DeactivationCode As String = AppHelpers.EncryptText(StackGuard.GetString(-1286727281) & str).TrimEnd("="c)

                'Here is what happens depending on the licence number that you typed to get different codes
                Select Case True

                    Case SetupCode = myKey
                        MainLicenceSetup(str, StackGuard.GetString(-1286684883), myKey)

                    Case EmailCode = myKey
                        MainLicenceSetup(str, StackGuard.GetString(-1286684865), myKey)

                    Case DeactivationCode = myKey
                        MainLicenceSetup(str, StackGuard.GetString(-1286684864), myKey)

                    Case Else
                        Beep()
                        ' No match: beep and show a status built around the name, leaving the
                        ' fields editable for another attempt.
                        StatusLabel.Text = StackGuard.GetString(-1286684843) & str & StackGuard.GetString(-1286684828)
                End Select

            Catch
                ' An exception here, for example from EncryptText, gives one fixed status; the
                ' button is re-enabled below either way.
                StatusLabel.Text = StackGuard.GetString(-1286685525)
            End Try

            'Enable the Validate button
            ValidateButton.Enabled = True
        End If


    End Sub


    ''' <summary>
    ''' Records an accepted key: shows a status with the given Message, replaces any stored user,
    ''' writes the key and name to a new file, and then locks the inputs.
    ''' </summary>
    Private Sub MainLicenceSetup(LString As String, Message As String, NumString As String)
        StatusLabel.Text = StackGuard.GetString(-1286684843) & LString & StackGuard.GetString(-1286685490) & Environment.NewLine & Message

        ' The previous user's lists are cleared and saved before the new entries are added, so the
        ' new name and key replace them.
        If Not SettingsAccess.Settings.UserName = String.Empty Then

            SettingsAccess.Settings.UserNames.Clear()
            SettingsAccess.Settings.UserLicenses.Clear()
            SettingsAccess.Settings.UserName = String.Empty
            SettingsAccess.Settings.Save()

        End If

        Try
            SettingsAccess.Settings.UserLicenses.Add(Trim(NumString))
            SettingsAccess.Settings.UserNames.Add(Trim(LString))
            AppHelpers.SaveUserName(LString)
            SettingsAccess.Settings.Save()

            Dim docPath As String
            docPath = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), StackGuard.GetString(-1286685457))
            Dim baseLicenceEmailName As String = StackGuard.GetString(-1286685684)
            Dim PostFix As String = StackGuard.GetString(-1286727235)
            Dim NameCount As Integer = 0
            Dim licenceFile As String = String.Empty

            ' Here we are going to advance the name of the file if 
            ' one with that name already exists in the user's documents folder
            Do
                ' The counter is formatted into the name and the loop stops at the first free
                ' number: if files 0 and 1 exist, NameCount ends at 2.
                licenceFile = IO.Path.Combine(docPath, baseLicenceEmailName & NameCount.ToString(StackGuard.GetString(-1286658787)) & PostFix)

                If Not IO.File.Exists(licenceFile) Then
                    Exit Do
                End If

                NameCount += 1
            Loop

            ' File to write the name to
            Using sw As IO.StreamWriter = IO.File.CreateText(licenceFile)

                'Write the licence number to the top of the file
                sw.WriteLine(NumString)

                'Then Write the name on the second line of the file
                sw.WriteLine(LString)

                ' All was completed so gracefully Close the file
                sw.Close()

            End Using

        Catch
        End Try


        ' These steps run even when saving or writing failed above, because that Catch swallows
        ' the error.
        InfoTextBox.Enabled = False
        UserNameBox.Enabled = False
        LicenseKeyBox.Enabled = False

        ' Re-enabled with the closing text, while Buy is turned off.
        ValidateButton.Text = StackGuard.GetString(-1286665711)
        ValidateButton.Enabled = True
        BuyButton.Enabled = False

    End Sub


End Class
