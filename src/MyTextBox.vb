' The licence form's mail confirmation box: a plain TextBox.
Public Class MyTextBox
    Inherits TextBox
End Class
