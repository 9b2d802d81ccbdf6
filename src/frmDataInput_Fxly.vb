Public Class frmDataInput_Fxly

    Private Sub frmDataInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centres this form on frmCyvibex and shows the value ActiveData names, in the units the
        ' buttons show it in (lengths are mm in Metric and inches in Imperial, see Calc_Leg).
        Me.Top = frmCyvibex.Top + (frmCyvibex.Height / 2) - (Me.Height / 2)
        Me.Left = frmCyvibex.Left + (frmCyvibex.Width / 2) - (Me.Width / 2)
        If ActiveData = "Ambient Temperature" Then Label1.Text = "Ambient Temperature " & Chr(176) & TempSign : TextBox1.Text = AmbTemp
        If ActiveData = "Design Temperature" Then Label1.Text = "Design Temperature " & Chr(176) & TempSign : TextBox1.Text = DesTemp
        If ActiveData = "DistanceToAnchor" Then Label1.Text = "Distance To Anchor " & IIf(Units = "Imperial", "in", "mm") : TextBox1.Text = Length
        If ActiveData = "DistanceBetweenAnchors" Then Label1.Text = "Distance Between Anchors " & IIf(Units = "Imperial", "in", "mm") : TextBox1.Text = Length
        Me.Text = Label1.Text

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' There is no validator for these values: the typed number is stored as Val reads it.
        If ActiveData = "Ambient Temperature" Then AmbTemp = Val(TextBox1.Text)
        If ActiveData = "Design Temperature" Then DesTemp = Val(TextBox1.Text)
        If ActiveData = "DistanceToAnchor" Or ActiveData = "DistanceBetweenAnchors" Then Length = Val(TextBox1.Text)
        SaveSettings()
        Clicker()
        Me.Close()
    End Sub

End Class
