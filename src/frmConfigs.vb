Public Class frmConfigs

    Private Sub frmConfigs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DesigConfigsLabels()
    End Sub

    Private Sub frmConfigs_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SettingsFormOpen = False
    End Sub

    ''' <summary>
    ''' The combo boxes hold exactly the strings LoadConfigs and DesigConfigsLabels test.
    ''' </summary>
    Private Sub ComboBoxes_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged
        If DesigConfigsCombosActive = "No" Then
            If sender Is ComboBox1 Then Units = ComboBox1.Text
            If sender Is ComboBox2 Then ListUnits = ComboBox2.Text
            If sender Is ComboBox3 Then DegUnits = ComboBox3.Text
            SaveConfigs()
            LoadConfigs()
            DesigConfigsLabels()
            Clicker()
        End If
    End Sub

End Class
