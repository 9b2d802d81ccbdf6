Public Class frmSearch

    Private Sub frmSearch_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SearchFormOpen = False
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' Find matches "*text*", so an empty box would list every sheet.
        If Trim(TextBox1.Text) = "" Then
            ListBox1.Items.Clear()
        Else
            SearchString = TextBox1.Text
            Find()
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' The same steps as picking a tab in the main window's Tab picker.
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        WhiteBlock()
        ActiveTab = SearchTab(ListBox1.SelectedIndex + 1)
        SaveActiveTab()
        Clicker()
    End Sub

End Class
