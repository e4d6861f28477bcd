''' <summary>
''' Lets the user set upper and lower price alerts and an optional chase width for one stock, then
''' saves them to FormMain.Data2 when OK is pressed. Each candidate price in NumericUpDown3 is
''' compared with the current price FormMain.Data(targetStock, FormMain.time).price. A price above
''' it goes to LabelUP, a price below it goes to LabelDOWN, and an equal price is ignored.
''' targetStock must be set before any handler runs. CHASE is set by Button1 and cleared by Button2,
''' and on OK it decides whether NumericUpDown1 is saved as chase.
''' </summary>
Public Class Dialogアラート設定
    Public targetStock As Integer
    Public CHASE As Boolean
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If NumericUpDown3.Value > FormMain.Data(targetStock, FormMain.time).price Then
            LabelUP.Text = NumericUpDown3.Value
        ElseIf NumericUpDown3.Value < FormMain.Data(targetStock, FormMain.time).price Then
            LabelDOWN.Text = NumericUpDown3.Value
        End If
        ' After recording, the spinner returns to the current price so the next entry starts from
        ' there.
        NumericUpDown3.Value = FormMain.Data(targetStock, FormMain.time).price

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        ' ダイアログボックスをキャンセル
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' ダイアログボックスを承諾
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' A label still reading 未設定 leaves the stored bound unchanged; any other text is converted
        ' into the ALARMU field.
        If Me.LabelUP.Text <> "未設定" Then
            FormMain.Data2(Me.targetStock).ALARMU = Me.LabelUP.Text
        End If
        If Me.LabelDOWN.Text <> "未設定" Then
            FormMain.Data2(Me.targetStock).ALARMD = Me.LabelDOWN.Text
        End If
        If CHASE = True Then
            FormMain.Data2(Me.targetStock).chase = Me.NumericUpDown1.Value
        Else
            ' chase is stored as 0 whenever Button1 was not pressed since the dialog opened or
            ' since the last clear.
            FormMain.Data2(Me.targetStock).chase = 0
        End If



        Me.Close()
    End Sub



    ''' <summary>
    ''' PageUp and PageDown move one increment and then record it as a bound.
    ''' </summary>
    Private Sub NumericUpDown3_KeyDown(sender As Object, e As KeyEventArgs) Handles NumericUpDown3.KeyDown
        Dim n = Me.NumericUpDown3.Increment
        If e.KeyCode = Keys.PageUp Then
            ' The step happens only if it stays within Maximum. With Maximum 1000, Increment 10
            ' and Value 995 there is no step, but 995 can still be recorded below.
            If Me.NumericUpDown3.Maximum - n >= Me.NumericUpDown3.Value Then
                Me.NumericUpDown3.Value += n
            End If

            If NumericUpDown3.Value > FormMain.Data(targetStock, FormMain.time).price Then
                LabelUP.Text = Me.NumericUpDown3.Value
                Return
            End If

        ElseIf e.KeyCode = Keys.PageDown Then

            If Me.NumericUpDown3.Minimum + n <= Me.NumericUpDown3.Value Then
                Me.NumericUpDown3.Value -= n
            End If

            If NumericUpDown3.Value < FormMain.Data(targetStock, FormMain.time).price Then
                LabelDOWN.Text = Me.NumericUpDown3.Value
                Return
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter records the current value without stepping.
            If NumericUpDown3.Value > FormMain.Data(targetStock, FormMain.time).price Then
                LabelUP.Text = Me.NumericUpDown3.Value
            ElseIf NumericUpDown3.Value < FormMain.Data(targetStock, FormMain.time).price Then
                LabelDOWN.Text = Me.NumericUpDown3.Value

            End If

        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim n = Me.NumericUpDown3.Increment
        Dim upPrice, downPrice As Integer
        Dim ticks As Integer = Me.NumericUpDown1.Value
        ' The bounds are placed symmetrically around the spinner value. With Value 500, Increment
        ' 10 and 3 ticks, the bounds are 530 and 470. Assigning to Integer rounds any fractional
        ' result.
        upPrice = Me.NumericUpDown3.Value + n * ticks
        LabelUP.Text = upPrice
        downPrice = Me.NumericUpDown3.Value - n * ticks
        LabelDOWN.Text = downPrice
        Me.CHASE = True
    End Sub

    Private Sub 解除_Button_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Stored alarms are cleared at once, so pressing Cancel afterwards does not bring them
        ' back.
        FormMain.Data2(Me.targetStock).ALARMU = 0
        Me.LabelUP.Text = "未設定"
        FormMain.Data2(Me.targetStock).ALARMD = 0
        Me.LabelDOWN.Text = "未設定"
        Me.CHASE = False

        Return
    End Sub

    Private Sub NumericUpDown3_MouseDown(sender As Object, e As MouseEventArgs) Handles NumericUpDown3.MouseDown
        ' Clicking the control records its value the same way as Button3, but does not reset the
        ' spinner.
        If NumericUpDown3.Value > FormMain.Data(targetStock, FormMain.time).price Then
            LabelUP.Text = Me.NumericUpDown3.Value
            Return
        End If

        If NumericUpDown3.Value < FormMain.Data(targetStock, FormMain.time).price Then
            LabelDOWN.Text = Me.NumericUpDown3.Value
            Return
        End If
    End Sub
End Class
