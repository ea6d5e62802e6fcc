''' <summary>
''' Lets the user pick a date format string from a preset list or type a custom one, previewing the
''' current date in that format. The chosen format is kept in format_selezionato, which starts as
''' the long weekday pattern and changes only when OK is pressed with a non-blank choice. Callers
''' read it through GetSelectedFormat after the dialog closes with DialogResult.OK. Picking the
''' custom entry reveals the text box, whose edits drive the preview, while picking a preset hides
''' and clears it.
''' </summary>
Public NotInheritable Class DateFormatDialog

    Private format_selezionato As String
    Public Function GetSelectedFormat() As String
        Return format_selezionato
    End Function

    Public Sub SetSelectedFormat(ByVal val As String)
        format_selezionato = val
    End Sub
    Public Sub New()
        SetSelectedFormat("dddd, dd MMMM yyyy")

        ' Da chiamare all’avvio.
        InitializeComponent()

    End Sub


    Private Sub DateFormat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CB_FormatSelector.Items.Add("dd-MM-yyyy")
        Me.CB_FormatSelector.Items.Add("dddd, dd MMMM yyyy")
        Me.CB_FormatSelector.Items.Add("dddd, dd MMMM yyyy HH:mm:ss")
        Me.CB_FormatSelector.Items.Add("dd/MM/yyyy HH:mm")
        Me.CB_FormatSelector.Items.Add("M/d/yyyy")
        Me.CB_FormatSelector.Items.Add("ddd, dd MMM yyyy HH':'mm':'ss 'GMT'")
        Me.CB_FormatSelector.Items.Add(My.Resources.texts.custom)
        ' Setting the index raises SelectedIndexChanged, so the preview is filled as soon as the
        ' form loads.
        Me.CB_FormatSelector.SelectedIndex = 0
        Me.TB_new_format.Visible = False


    End Sub

    Private Sub CB_FormatSelector_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_FormatSelector.SelectedIndexChanged
        'If the custom format is selected, make the free text input field visible otherwise hide it to avoid confusion
        If Me.CB_FormatSelector.SelectedItem.ToString() = My.Resources.texts.custom Then
            Me.TB_new_format.Visible = True
            Me.TB_new_format.Focus()
        Else
            Me.TB_new_format.Visible = False
            ' Clearing the box raises TextChanged, but its blank-text check keeps it from touching
            ' the preview before the next line sets it.
            Me.TB_new_format.Text = String.Empty
            update_label_output(Me.CB_FormatSelector.SelectedItem.ToString())

        End If


    End Sub

    'Shows the current date in the chosen format as a preview

    Private Sub update_label_output(ByVal format As String)
        ' A malformed pattern, such as one with an unterminated quote, makes ToString throw, and
        ' the catch shows the invalid-format text instead.
        Try
            Me.LB_Output.Text = DateTime.Now.ToString(format)
        Catch
            Me.LB_Output.Text = My.Resources.Texts.InvalidFormat
        End Try
    End Sub


    Private Sub BTN_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_OK.Click
        Dim chosen As String = Me.CB_FormatSelector.Text
        If chosen = My.Resources.Texts.custom Then
            ' A blank custom box keeps the previous format, yet the dialog still closes with OK.
            If Not String.IsNullOrWhiteSpace(Me.TB_new_format.Text) Then
                SetSelectedFormat(Me.TB_new_format.Text)
            End If
        ElseIf Not String.IsNullOrWhiteSpace(chosen) Then
            SetSelectedFormat(chosen)
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BTN_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_Cancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TB_new_format_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_new_format.TextChanged
        If Me.TB_new_format.Enabled Then
            If Not String.IsNullOrWhiteSpace(Me.TB_new_format.Text) Then
                update_label_output(Me.TB_new_format.Text)
            End If
        End If
    End Sub
End Class
