Public Class search

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Under Mono, Close keeps the OK of an earlier search as the result, so Отмена sets Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        ' Setting DialogResult closes the modal dialog, so Enter acts like Найти, which returns
        ' OK.
        If e.KeyCode = Keys.Enter Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub search_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Searching the original text is the default.
        ComboBox1.SelectedIndex = 0
    End Sub
End Class
