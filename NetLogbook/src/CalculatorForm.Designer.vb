Partial Public NotInheritable Class CalculatorForm

    ''' <summary>
    ''' Plain layout of the declared controls: the display on top, the 30 keys in five rows of six.
    ''' Every key is joined to CalcButton_Click, which acts on the key's text.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New Button() : Me.Button2 = New Button() : Me.Button3 = New Button()
        Me.Button4 = New Button() : Me.Button5 = New Button() : Me.Button6 = New Button()
        Me.Button7 = New Button() : Me.Button8 = New Button() : Me.Button9 = New Button()
        Me.Button10 = New Button() : Me.Button11 = New Button() : Me.Button12 = New Button()
        Me.Button13 = New Button() : Me.Button14 = New Button() : Me.Button15 = New Button()
        Me.Button16 = New Button() : Me.Button17 = New Button() : Me.Button18 = New Button()
        Me.Button19 = New Button() : Me.Button20 = New Button() : Me.Button21 = New Button()
        Me.Button22 = New Button() : Me.Button23 = New Button() : Me.Button24 = New Button()
        Me.Button25 = New Button() : Me.Button26 = New Button() : Me.Button27 = New Button()
        Me.Button28 = New Button() : Me.Button29 = New Button() : Me.Button30 = New Button()
        Me.SuspendLayout()

        Me.TextBox1.Location = New System.Drawing.Point(8, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(236, 20)
        Me.TextBox1.TabStop = False
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TextBox1)

        Dim keys As Button(,) = {{Button20, Button21, Button22, Button23, Button17, Button18},
                                 {Button7, Button8, Button9, Button15, Button24, Button27},
                                 {Button4, Button5, Button6, Button14, Button25, Button28},
                                 {Button1, Button2, Button3, Button13, Button26, Button29},
                                 {Button10, Button19, Button11, Button12, Button16, Button30}}
        Dim captions As String(,) = {{"MC", "MR", "MS", "M+", "C", "CE"},
                                     {"7", "8", "9", "/", "sqrt", "Hyp"},
                                     {"4", "5", "6", "*", "1/x", "sin"},
                                     {"1", "2", "3", "-", "x^2", "cos"},
                                     {"0", "+/-", ".", "+", "=", "tan"}}
        For row As Integer = 0 To 4
            For col As Integer = 0 To 5
                Dim key As Button = keys(row, col)
                key.Text = captions(row, col)
                key.Name = "Key" & row & col
                key.Location = New System.Drawing.Point(8 + col * 40, 36 + row * 32)
                key.Size = New System.Drawing.Size(36, 28)
                AddHandler key.Click, AddressOf CalcButton_Click
                Me.Controls.Add(key)
            Next
        Next

        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(252, 200)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "CalculatorForm"
        Me.Text = "Calculator"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
