Public Class About

    'Initialise the labels.
    Public Sub New()
        InitializeComponent()
    
        Dim myVersion As New AssemblyInfo()
        Dim myCopyright As String = myVersion.Copyright
        Dim myCompany As String = myVersion.Company


        LabVersion.Text = String.Format("Version {0}", myVersion.Version)
        LabCopyright.Text = String.Format("{0} {1}", myCopyright, myCompany)
        LabUSER.Text = String.Format("For {0}", usr)
        LinkLabel.Text = String.Format("{0}", myCompany)
        ' The link spans the whole company text, from index 0 for its full length, so a click
        ' anywhere on it passes this address to LinkLabel_LinkClicked.
        LinkLabel.Links.Add(0, LinkLabel.Text.Length, "www.logbook-maker.example")

    End Sub

    Private Sub About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer first means only one tick calls Close.
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub LinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel.LinkClicked
        Try
            System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
        Catch
            ' If the address cannot be opened, the link is hidden instead of the error escaping
            ' the handler.
            LinkLabel.Visible = False
        End Try
    End Sub

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any other status leaves LabUserType unchanged.
        Select Case RegistrationStatus

            Case RegistrationStatusIs.Unregistered
                LabUserType.Text = "Unregistered Version"
            Case RegistrationStatusIs.Evaluation
                LabUserType.Text = "Evaluation Version"
            Case RegistrationStatusIs.BetaTester
                LabUserType.Text = "Beta Tester Version"
            Case RegistrationStatusIs.FullRetail
                LabUserType.Text = "Full Retail Version"
        End Select
    End Sub
End Class
