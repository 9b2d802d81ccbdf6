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
            ' The Pipe by Wall Thickness sheet keeps its pipe: its bore and wall turn to the new units
            ' and are saved before the redraw reads them back.
            If ActiveTab = "Piwt1" Then
                If sender Is ComboBox1 And Units = "Imperial" Then Convert_WT_Metric_to_Inch()
                If sender Is ComboBox1 And Units = "Metric" Then Convert_WT_Inch_to_Metric()
                If sender Is ComboBox2 And ListUnits = "Inches" Then Convert_Metric_to_Inch()
                If sender Is ComboBox2 And ListUnits = "Millimeters" Then Convert_Inch_to_Metric()
                SaveSettings()
            End If
            SaveConfigs()
            LoadConfigs()
            DesigConfigsLabels()
            Clicker()
        End If
    End Sub

End Class
