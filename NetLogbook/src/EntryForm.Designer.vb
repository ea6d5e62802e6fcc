<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProfileForm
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
        Me.dbOK = New System.Windows.Forms.Button()
        Me.dbCancel = New System.Windows.Forms.Button()
        Me.txtModel = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblMake = New System.Windows.Forms.Label()
        Me.txtMake = New System.Windows.Forms.TextBox()
        Me.nudSEHours = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ckbComplex = New System.Windows.Forms.CheckBox()
        Me.DsPilotData = New System.Data.DataSet()
        Me.btnAddEditAircraft = New System.Windows.Forms.Button()
        CType(Me.nudSEHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPilotData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout
        '
        'dbOK
        '
        Me.dbOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dbOK.Enabled = false
        Me.dbOK.Location = New System.Drawing.Point(266, 210)
        Me.dbOK.Name = "dbOK"
        Me.dbOK.Size = New System.Drawing.Size(67, 23)
        Me.dbOK.TabIndex = 5
        Me.dbOK.Text = "&OK"
        '
        'dbCancel
        '
        Me.dbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dbCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.dbCancel.Location = New System.Drawing.Point(339, 210)
        Me.dbCancel.Name = "dbCancel"
        Me.dbCancel.Size = New System.Drawing.Size(67, 23)
        Me.dbCancel.TabIndex = 6
        Me.dbCancel.Text = "&Cancel"
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(179, 22)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(100, 20)
        Me.txtModel.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(30, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Aircraft Sim Type"
        '
        'LblMake
        '
        Me.LblMake.Location = New System.Drawing.Point(30, 67)
        Me.LblMake.Name = "LblMake"
        Me.LblMake.Size = New System.Drawing.Size(116, 16)
        Me.LblMake.TabIndex = 4
        Me.LblMake.Text = "Sim Make and Model"
        '
        'txtMake
        '
        Me.txtMake.Location = New System.Drawing.Point(179, 64)
        Me.txtMake.Name = "txtMake"
        Me.txtMake.Size = New System.Drawing.Size(214, 20)
        Me.txtMake.TabIndex = 1
        '
        'nudSEHours
        '
        Me.nudSEHours.Location = New System.Drawing.Point(179, 110)
        Me.nudSEHours.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudSEHours.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSEHours.Name = "nudSEHours"
        Me.nudSEHours.Size = New System.Drawing.Size(48, 20)
        Me.nudSEHours.TabIndex = 2
        Me.nudSEHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudSEHours.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(30, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Sim State Hours"
        '
        'cmbCategory
        '
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Items.AddRange(New Object() {"SE", "ME"})
        Me.cmbCategory.Location = New System.Drawing.Point(179, 151)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(120, 21)
        Me.cmbCategory.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(30, 154)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Category"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(30, 196)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 16)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Complex"
        '
        'ckbComplex
        '
        Me.ckbComplex.Location = New System.Drawing.Point(179, 196)
        Me.ckbComplex.Name = "ckbComplex"
        Me.ckbComplex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ckbComplex.Size = New System.Drawing.Size(20, 16)
        Me.ckbComplex.TabIndex = 4
        Me.ckbComplex.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DsPilotData
        '
        Me.DsPilotData.DataSetName = "DsPilotData"
        '
        'btnAddEditAircraft
        '
        Me.btnAddEditAircraft.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnAddEditAircraft.Enabled = false
        Me.btnAddEditAircraft.Location = New System.Drawing.Point(326, 19)
        Me.btnAddEditAircraft.Name = "btnAddEditAircraft"
        Me.btnAddEditAircraft.Size = New System.Drawing.Size(67, 23)
        Me.btnAddEditAircraft.TabIndex = 26
        Me.btnAddEditAircraft.Text = "Add/Edit"
        '
        'EntryForm
        '
        Me.AcceptButton = Me.dbOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.dbCancel
        Me.ClientSize = New System.Drawing.Size(418, 245)
        Me.Controls.Add(Me.btnAddEditAircraft)
        Me.Controls.Add(Me.dbOK)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.dbCancel)
        Me.Controls.Add(Me.ckbComplex)
        Me.Controls.Add(Me.cmbCategory)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.nudSEHours)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtMake)
        Me.Controls.Add(Me.LblMake)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtModel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MaximumSize = New System.Drawing.Size(424, 270)
        Me.MinimizeBox = false
        Me.MinimumSize = New System.Drawing.Size(424, 270)
        Me.Name = "EditAircraftSimulator"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit aircraft simulator string"
        CType(Me.nudSEHours, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DsPilotData, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents dbOK As System.Windows.Forms.Button
    Friend WithEvents dbCancel As System.Windows.Forms.Button
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblMake As System.Windows.Forms.Label
    Friend WithEvents txtMake As System.Windows.Forms.TextBox
    Friend WithEvents nudSEHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ckbComplex As System.Windows.Forms.CheckBox
    Friend WithEvents DsPilotData As System.Data.DataSet
    Friend WithEvents btnAddEditAircraft As System.Windows.Forms.Button
End Class
