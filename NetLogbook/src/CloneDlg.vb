''' <summary>
''' Lets the user pick an existing aircraft registration and type a new one, then hands both back to
''' the caller. ShowDialog fills the combo box from the aircraft table and shows the form modally.
''' It then copies the two fields set by the OK handler into its ByRef arguments. Choosing a
''' registration looks up its make. Every query reuses one late-bound command on the shared
''' LogEntryCon, opening and closing the connection around its reader.
''' </summary>
Public Class CloneDlg

    Protected m_ReturnText As String = ""
    Protected m_NewRegText As String = ""
    Dim RegCom = asm35.CreateInstance("System.Data.SqlServerCe.SqlCeCommand")
    Dim rdrReg
    Public Overloads Function ShowDialog(ByRef EnteredText As String, ByRef NewReg As String) As System.Windows.Forms.DialogResult

        TxtReg.Text = NewReg

        RegCom.Connection = LogEntryCon
        RegCom.CommandType = CommandType.Text
        RegCom.Parameters.Clear()
        ' The substring tests leave out registrations beginning "Multi" or "Single".
        RegCom.CommandText = "Select registration from aircraft WHERE substring ([registration],1,5) <> 'Multi' and  substring ([registration],1,6) <> 'Single' order by registration"
        CBreg.BeginUpdate()
        CBreg.Items.Clear()
        LogEntryCon.Open()
        rdrReg = RegCom.ExecuteReader()
        Do While rdrReg.Read()
            CBreg.Items.Add(rdrReg.GetString(0))
        Loop
        LogEntryCon.Close()
        CBreg.EndUpdate()
        MyBase.ShowDialog()
        ' After Cancel these fields still hold "" or the values from an earlier OK, so callers
        ' should check the returned result.
        EnteredText = m_ReturnText
        NewReg = m_NewRegText
        Return MyBase.DialogResult

    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        m_ReturnText = CBreg.Text
        m_NewRegText = TxtReg.Text
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CBreg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBreg.SelectedIndexChanged

        RegCom.CommandText = "Select make from aircraft WHERE [registration]=@reg"
        ' Cleared so that the "@reg" parameter from an earlier selection is not added a second
        ' time.
        RegCom.Parameters.Clear()
        RegCom.Parameters.AddWithValue("@reg", CBreg.Text)
        LogEntryCon.Open()
        Try
            rdrReg = RegCom.ExecuteReader()
            Do While rdrReg.Read()
                ' If several rows match, the last make is shown; if none match, the label keeps
                ' its previous text.
                LabMake.Text = rdrReg.GetString(0)
            Loop
        Finally
            If rdrReg IsNot Nothing Then rdrReg.Close()
            LogEntryCon.Close()
        End Try

    End Sub


End Class
