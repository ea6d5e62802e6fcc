Imports NetLogbook
Imports Xunit

Public Class ProgramWideTests
    ' DateFormatDialog reads its "custom" entry and its error text from the program's resources.
    <Fact>
    Public Sub DateFormatDialogChoosesCustomFormatFromResources()
        Using dialog As New DateFormatDialog
            dialog.Show()
            Dim last As Integer = dialog.CB_FormatSelector.Items.Count - 1
            Assert.Equal("Custom", dialog.CB_FormatSelector.Items(last))
            dialog.CB_FormatSelector.SelectedIndex = last
            dialog.TB_new_format.Text = "yyyy"
            Assert.Equal(Now.Year.ToString, dialog.LB_Output.Text)
            dialog.TB_new_format.Text = "%"
            Assert.Equal("Invalid format", dialog.LB_Output.Text)
            dialog.BTN_OK.PerformClick()
            Assert.Equal("%", dialog.GetSelectedFormat())
        End Using
    End Sub
End Class
