<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SupportDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NeverReportCheckBox = New System.Windows.Forms.CheckBox()
        Me.FolderLink = New System.Windows.Forms.LinkLabel()
        Me.DataNoticeLabel = New System.Windows.Forms.Label()
        Me.SendButton = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblExceptionInfo = New System.Windows.Forms.Label()
        Me.lblException = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.pnlContentClip = New System.Windows.Forms.Panel()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.pnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'NeverReportCheckBox
        '
        Me.NeverReportCheckBox.AutoSize = True
        Me.NeverReportCheckBox.Location = New System.Drawing.Point(16, 192)
        Me.NeverReportCheckBox.Name = "NeverReportCheckBox"
        Me.NeverReportCheckBox.Size = New System.Drawing.Size(136, 17)
        Me.NeverReportCheckBox.TabIndex = 14
        Me.NeverReportCheckBox.Text = "Never report exceptions"
        Me.NeverReportCheckBox.UseVisualStyleBackColor = True
        '
        'FolderLink
        '
        Me.FolderLink.AutoSize = True
        Me.FolderLink.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FolderLink.Location = New System.Drawing.Point(262, 167)
        Me.FolderLink.Name = "FolderLink"
        Me.FolderLink.Size = New System.Drawing.Size(56, 13)
        Me.FolderLink.TabIndex = 18
        Me.FolderLink.TabStop = True
        Me.FolderLink.Text = "Copy to file"
        '
        'DataNoticeLabel
        '
        Me.DataNoticeLabel.AutoSize = True
        Me.DataNoticeLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.DataNoticeLabel.Location = New System.Drawing.Point(13, 167)
        Me.DataNoticeLabel.Name = "DataNoticeLabel"
        Me.DataNoticeLabel.Size = New System.Drawing.Size(243, 13)
        Me.DataNoticeLabel.TabIndex = 16
        Me.DataNoticeLabel.Text = "Please send screenshot and error report to the author."
        '
        'SendButton
        '
        Me.SendButton.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.SendButton.Location = New System.Drawing.Point(212, 222)
        Me.SendButton.Name = "SendButton"
        Me.SendButton.Size = New System.Drawing.Size(107, 23)
        Me.SendButton.TabIndex = 17
        Me.SendButton.Text = "Send error report"
        Me.SendButton.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(325, 222)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label1.Location = New System.Drawing.Point(12, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(387, 29)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Exceptions may lead to unexpected behavior and data loss."
        '
        'lblExceptionInfo
        '
        Me.lblExceptionInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExceptionInfo.Location = New System.Drawing.Point(13, 105)
        Me.lblExceptionInfo.Name = "lblExceptionInfo"
        Me.lblExceptionInfo.Size = New System.Drawing.Size(387, 23)
        Me.lblExceptionInfo.TabIndex = 12
        Me.lblExceptionInfo.Text = "Generated error report when you send the error report to the developers"
        '
        'lblException
        '
        Me.lblException.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblException.Location = New System.Drawing.Point(12, 82)
        Me.lblException.Name = "lblException"
        Me.lblException.Size = New System.Drawing.Size(384, 23)
        Me.lblException.TabIndex = 11
        Me.lblException.Text = "Operation Failed: OnGetFediX @ " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Unable to find registry key"
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(13, 13)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(387, 44)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "Unfortunately an unexpected error has occured in the software." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can help the author to impr" &
    "ove the software. Please send the error report" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the author(s). Thank you for your h" &
    "elp!"
        '
        'pnlContentClip
        '
        Me.pnlContentClip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlContentClip.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlContentClip.Location = New System.Drawing.Point(0, 63)
        Me.pnlContentClip.Name = "pnlContentClip"
        Me.pnlContentClip.Size = New System.Drawing.Size(411, 2)
        Me.pnlContentClip.TabIndex = 10
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.SystemColors.Window
        Me.pnlHeader.Controls.Add(Me.TitleLabel)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(411, 63)
        Me.pnlHeader.TabIndex = 9
        '
        'ErrorReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 257)
        Me.Controls.Add(Me.NeverReportCheckBox)
        Me.Controls.Add(Me.FolderLink)
        Me.Controls.Add(Me.DataNoticeLabel)
        Me.Controls.Add(Me.SendButton)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblExceptionInfo)
        Me.Controls.Add(Me.lblException)
        Me.Controls.Add(Me.pnlContentClip)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErrorReportForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "An unexpected exception has occured"
        Me.pnlHeader.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NeverReportCheckBox As CheckBox
    Friend WithEvents FolderLink As LinkLabel
    Friend WithEvents DataNoticeLabel As Label
    Friend WithEvents SendButton As Button
    Private WithEvents Button1 As Button
    Private WithEvents Label1 As Label
    Private WithEvents lblExceptionInfo As Label
    Private WithEvents lblException As Label
    Friend WithEvents TitleLabel As Label
    Private WithEvents pnlContentClip As Panel
    Private WithEvents pnlHeader As Panel
End Class
