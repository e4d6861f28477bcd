''' <summary>
''' Shows or hides seven optional list columns, saves their widths in the List section, and applies
''' them to both main lists and the signal-history list. ColumnWidth gives 0 for a hidden column,
''' keeps a positive width, and otherwise uses a fixed default.
''' </summary>
Public Class Dialogリスト項目設定

    ' A hidden column is 0 wide; a shown one keeps its width, or takes FormMain_Load's default when it has none.
    Private Function ColumnWidth(shown As Boolean, current As Integer, standard As Integer) As Integer
        If Not shown Then Return 0
        ' Example: a column that was hidden has width 0, so showing it again gives its default,
        ' such as 60 for ItaSize.
        If current > 0 Then Return current
        Return standard
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        With FormMain
            .ItaSize = ColumnWidth(RadioButton9.Checked, .ItaSize, 60)
            .SitaSize = ColumnWidth(RadioButton11.Checked, .SitaSize, 60)
            .ScoreSize = ColumnWidth(RadioButton13.Checked, .ScoreSize, 56)
            .MA10Size = ColumnWidth(RadioButton1.Checked, .MA10Size, 57)
            .MA5Size = ColumnWidth(RadioButton3.Checked, .MA5Size, 57)
            .MA5MSize = ColumnWidth(RadioButton5.Checked, .MA5MSize, 57)
            .StcSize = ColumnWidth(RadioButton7.Checked, .StcSize, 43)
            ' The lists hold these columns from index 8 on, in this order.
            Dim names() As String = {"ItaSize", "SitaSize", "ScoreSize", "MA10Size", "MA5Size", "MA5MSize", "StcSize"}
            ' This is read after the assignments above, so it holds the new widths in the same
            ' order as names.
            Dim sizes() As Integer = {.ItaSize, .SitaSize, .ScoreSize, .MA10Size, .MA5Size, .MA5MSize, .StcSize}
            For i = 0 To names.Length - 1
                SaveSetting("ATLAS", "List", names(i), sizes(i))
                For Each lv As ListView In {.ListView1, .ListView2, Dialogシグナル履歴.ListView1}
                    ' A list with too few columns skips that entry instead of indexing past its
                    ' end.
                    If lv.Columns.Count > 8 + i Then lv.Columns(8 + i).Width = sizes(i)
                Next
            Next
        End With
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
