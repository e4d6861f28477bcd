' Starts the program itself in this process (tests run it as a child, because the licence form ends
' the process) and answers its licence registration form as a user would: each entry of the
' arguments is one try, name|mail|mail again|key. Every message box's text goes to standard output.
Module Program
    Private tries As Queue(Of String())

    Function Main(args As String()) As Integer
        tries = New Queue(Of String())(args.Select(Function(a) a.Split("|"c)))
        Dim user As New Timer With {.Interval = 100}
        AddHandler user.Tick, AddressOf Act
        user.Start()
        rakutenRSS.My.MyApplication.Main(New String() {})
        Return 1
    End Function

    Private Sub Act(sender As Object, e As EventArgs)
        For Each form In Application.OpenForms.Cast(Of Form).ToList()
            Dim text = Ui.MessageText(form)
            If text IsNot Nothing AndAlso form.Visible Then
                Console.WriteLine(text)
                form.DialogResult = DialogResult.OK
                Return
            End If
        Next
        Dim register = Ui.Forms.Dialog登録infotop
        If Not register.Visible OrElse tries.Count = 0 Then Return
        Dim entry = tries.Dequeue()
        register.TextBox1.Text = entry(0)
        register.TextBox2.Text = entry(1)
        register.MyTextBox1.Text = entry(2)
        register.TextBox4.Text = entry(3)
        ' Clicked after this tick ends: a timer does not tick again while its handler runs.
        register.BeginInvoke(New Action(AddressOf register.OK_Button.PerformClick))
    End Sub
End Module
