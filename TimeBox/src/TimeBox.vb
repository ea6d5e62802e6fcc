' A two-part time entry control: one box takes hours from 0 to 23 and the other takes minutes,
' either as 00 to 59 or, in decimal mode, as a single tenth-of-an-hour digit. Key and text
' handlers keep each box within its range. They then call TimeTextOK, which rebuilds the stored
' total of minutes from both boxes before TimeChanged is raised. Setting Mins or DecHM writes the
' boxes, which fires the same text handlers, so the stored total is always derived from what the
' boxes show.
Partial Public Class TimeBox
    Public Event TimeChanged()

#Region "Methods Contorl"
    Private Sub MinTextBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinTextBox.GotFocus
        MinTextBox.SelectAll()
    End Sub

    Private Sub MinTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinTextBox.TextChanged
        Dim hourValue As Integer
        If Integer.TryParse(MinTextBox.Text, hourValue) Then
            ' Writing "00" here fires this handler again, and it stops because "00" parses within
            ' range.
            If hourValue < 0 OrElse hourValue > 23 Then
                MinTextBox.Text = "00"
                MinTextBox.SelectAll()
            End If
        End If
        ' The total is recomputed before the event is raised, so TimeChanged handlers read the
        ' updated Mins.
        TimeTextOK()
        RaiseEvent TimeChanged()
    End Sub

    Private Sub SecTextBox_GotFocus(sender As Object, e As EventArgs) Handles SecTextBox.GotFocus
        SecTextBox.SelectAll()
    End Sub

    Private Sub SecTextBox_TextChanged(sender As Object, e As EventArgs) Handles SecTextBox.TextChanged
        Dim minuteValue As Integer
        If Integer.TryParse(SecTextBox.Text, minuteValue) Then
            ' In decimal mode the box holds one digit, so the clamp is 0 to 9 instead of 0 to 59.
            If Not (DecHM) Then
                If minuteValue < 0 Then
                    SecTextBox.Text = "00"
                    SecTextBox.SelectAll()
                ElseIf minuteValue > 59 Then
                    SecTextBox.Text = "59"
                    SecTextBox.SelectAll()
                End If
            Else
                If minuteValue < 0 Then
                    SecTextBox.Text = "0"
                    SecTextBox.SelectAll()
                ElseIf minuteValue > 9 Then
                    SecTextBox.Text = "9"
                    SecTextBox.SelectAll()
                End If
            End If
        Else
            ' Text that does not parse, including an empty box, is replaced with "00" at once.
            SecTextBox.Text = "00"
            SecTextBox.SelectAll()
        End If
        TimeTextOK()
        RaiseEvent TimeChanged()
    End Sub

    Private Sub MinTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MinTextBox.KeyDown
        ' This is the counterpart of the Shift plus semicolon jump in SecTextBox_KeyDown.
        If e.KeyCode = Keys.OemSemicolon And Convert.ToInt32(e.Shift) = 1 Then
            SecTextBox.Focus()
        End If
        Dim NumpadNum As Integer = Convert.ToInt32(e.KeyCode)
        Select Case NumpadNum
            ' Arrow keys, the numpad decimal and divide keys and key codes 188 to 191 all move
            ' focus to the minute box.
            Case Keys.Left, Keys.Right, Keys.Decimal, Keys.Divide, 188 To 191
                SecTextBox.Focus()
            Case Keys.Up, Keys.Add
                ' The hour wraps, so Up on 23 gives (23+1) Mod 24 = 0, shown as "00".
                MinTextBox.Text = Format(((Val(MinTextBox.Text) + 1) Mod 24), "00")
                e.Handled = True
                MinTextBox.SelectAll()
            Case Keys.Down, Keys.Subtract
                ' Adding 23 before Mod 24 steps down without going negative, so Down on 00 gives
                ' 23.
                MinTextBox.Text = Format(((Val(MinTextBox.Text) + (24 - 1)) Mod 24), "00")
                e.Handled = True
                MinTextBox.SelectAll()
            Case Keys.Home
                MinTextBox.Text = "00"
                e.Handled = True
                MinTextBox.SelectAll()
            Case Keys.End
                MinTextBox.Text = "23"
                e.Handled = True
                MinTextBox.SelectAll()
            Case Else
        End Select
        ' Setting Text above has already raised TimeChanged through MinTextBox_TextChanged, so
        ' this handler only refreshes the total.
        TimeTextOK()
    End Sub

    Private Sub MinTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MinTextBox.KeyPress
        ' A typed colon is swallowed and moves the caret to the minute box, like a time separator.
        If e.KeyChar = ":" Then
            e.Handled = True
            SecTextBox.Focus()
            Exit Sub
        End If

        ' Every character outside 0 to 9 is marked handled, except control characters.
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub SecTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SecTextBox.KeyDown
        ' The semicolon key with Shift held returns focus to the hour box.
        If e.KeyCode = Keys.OemSemicolon And Convert.ToInt32(e.Shift) = 1 Then
            MinTextBox.Focus()
        End If

        Dim NumpadNum As Integer = Convert.ToInt32(e.KeyCode)
        Select Case NumpadNum
            Case Keys.Left, Keys.Right, Keys.Decimal, Keys.Divide, 188 To 191
                MinTextBox.Focus()
            Case Keys.Up, Keys.Add
                Dim TimeMax As Integer
                TimeMax = If(DecHM = False, 59, 9)
                ' The value wraps at TimeMax + 1, so in decimal mode Up on 9 gives (9+1) Mod 10 =
                ' 0.
                SecTextBox.Text = Format(((Val(SecTextBox.Text) + 1) Mod (TimeMax + 1)), If(DecHM = False, "00", "0"))
                e.Handled = True
                SecTextBox.SelectAll()
            Case Keys.Down, Keys.Subtract
                Dim TimeMin As Integer
                TimeMin = If(DecHM = False, 0, 0)
                SecTextBox.Text = Format(((Val(SecTextBox.Text) + ((60 - TimeMin) - 1)) Mod (60 - TimeMin)), If(DecHM = False, "00", "0"))
                e.Handled = True
                SecTextBox.SelectAll()
            Case Keys.Home
                SecTextBox.Text = If(DecHM = False, "00", "0")
                e.Handled = True
                SecTextBox.SelectAll()
            Case Keys.End
                SecTextBox.Text = If(DecHM = False, "59", "9")
                e.Handled = True
                SecTextBox.SelectAll()
            Case Else
        End Select
        TimeTextOK()
    End Sub

    Private Sub SecTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SecTextBox.KeyPress
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' 合計時間を設定する [min]
    ''' </summary>
    ''' <value>0～1439</value>
    ''' <returns>合計時間を返す [min]</returns>
    ''' <remarks>0:00～23:59</remarks>
    Public Property Mins() As Long
        Set(ByVal value As Long)
            ' Each Text assignment below fires a TextChanged handler, which runs TimeTextOK and
            ' rewrites TimeAllMins from the boxes.
            Try
                TimeAllMins = value

                ' For 125 minutes this gives 2 hours and 5 minutes, shown as "02" and "05".
                Dim TimeHMins As Integer = CInt(TimeAllMins Mod 60)
                Dim TimeHours As Integer = CInt(TimeAllMins \ 60)
                MinTextBox.Text = If(TimeAllMins < 0, "-", "") & Format(Math.Abs(TimeHours), "00")
                If Not DecHM Then
                    SecTextBox.Text = Format(Math.Abs(TimeHMins), "00")
                    MinTextBox.SelectAll()
                Else
                    ' Minutes become tenths of an hour, so 40 minutes gives 40/6 ≈ 6.67, shown as
                    ' "7".
                    SecTextBox.Text = Format(TimeHMins / 6, "0")
                    MinTextBox.SelectAll()
                End If
            Catch
                TimeAllMins = 0
            End Try

        End Set
        Get
            Return TimeAllMins
        End Get
    End Property
    ''' <summary>
    ''' The total in minutes behind Mins, overwritten by TimeTextOK on every text change.
    ''' </summary>
    Private TimeAllMins As Long
    ''' <summary>
    ''' Windowsのタイム表記用 [hh:mm]
    ''' </summary>
    ''' <value></value>
    ''' <returns>[hh:mm]</returns>
    ''' <remarks></remarks>
    Public Property TimeText() As String
        Set(ByVal value As String)
        End Set
        Get
            If Not DecHM Then
                ' The text is joined exactly as typed, so it carries whatever padding the boxes
                ' hold at that moment.
                Return MinTextBox.Text & ":" & SecTextBox.Text
            Else
                Return MinTextBox.Text & "." & SecTextBox.Text
            End If
        End Get
    End Property

    ''' <summary>
    ''' 	10進表記 'HH.fM'
    ''' </summary>
    ''' <value></value>
    ''' <returns>FalseならDateTime形式</returns>
    ''' <remarks></remarks>
    Public Property DecHM() As Boolean
        Set(ByVal value As Boolean)
            DecHM2 = value

            ' Only the minute part of the stored total is re-shown, and the hour box is left
            ' unchanged.
            Dim TimeHMins As Integer = CInt(TimeAllMins Mod 60)
            If DecHM2 = True Then
                ' TimeTextOK chooses its formula from this separator text, so MinSplit must match
                ' the flag.
                MinSplit.Text = "."
                SecTextBox.Text = Format(TimeHMins / 6, "0")
                MinTextBox.SelectAll()
            Else
                MinSplit.Text = ":"
                SecTextBox.Text = Format(TimeHMins, "00")
                MinTextBox.SelectAll()
            End If
        End Set
        Get
            Return DecHM2
        End Get
    End Property
    ''' <summary>
    ''' Backing field for DecHM.
    ''' </summary>
    Private DecHM2 As Boolean

    ''' <summary>
    '''     'Enabled 状態が変更された時に背景色を変更する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TimeBox1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' The separator label is recoloured with the panel so the control reads as one disabled
        ' field.
        If Me.Enabled = False Then
            BorderPanel.BackColor = System.Drawing.SystemColors.Control
            MinSplit.BackColor = System.Drawing.SystemColors.Control
        Else
            BorderPanel.BackColor = System.Drawing.SystemColors.Window
            MinSplit.BackColor = System.Drawing.SystemColors.Window
        End If
    End Sub
    Private Sub TimeTextOK()
        If MinSplit.Text = ":" Then
            ' In colon mode "07" and "45" give 7*60+45 = 465 minutes.
            TimeAllMins = CLng(Val(MinTextBox.Text) * 60 + Val(SecTextBox.Text))
        Else
            ' In decimal mode the hour plus tenths is scaled to minutes, so "1" and "3" give
            ' 1.3*60 = 78.
            TimeAllMins = CLng((Val(MinTextBox.Text) + Val(SecTextBox.Text) / 10) * 60)
            '5minunits
            TimeAllMins = CLng(Int((TimeAllMins + 2.5) / 5) * 5)
        End If
    End Sub

    Private Sub SecTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecTextBox.Leave
        TimeTextOK()
        RaiseEvent TimeChanged()
        ' Padding happens after the event, and the new text fires SecTextBox_TextChanged again. A
        ' single digit is left as is in decimal mode.
        If MinSplit.Text = ":" Then SecTextBox.Text = Format(Val(SecTextBox.Text), "00")
    End Sub

    Private Sub MinTextBox_Click(sender As Object, e As EventArgs) Handles MinTextBox.Click
        MinTextBox.SelectAll()
    End Sub

    Private Sub SecTextBox_Click(sender As Object, e As EventArgs) Handles SecTextBox.Click
        SecTextBox.SelectAll()
    End Sub

    Private Sub MinTextBox_Leave(sender As Object, e As EventArgs) Handles MinTextBox.Leave
        ' The hour is padded to two digits before the total is recomputed, so "7" becomes "07".
        MinTextBox.Text = Format(Val(MinTextBox.Text), "00")
        TimeTextOK()
        RaiseEvent TimeChanged()
    End Sub


End Class 'End of class
