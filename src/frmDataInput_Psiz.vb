Public Class frmDataInput_Psiz

    Private Sub frmDataInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centres this form on frmCyvibex and shows the flow rate the way Btn3 shows it
        ' (DesigBtn3ForFlowRate).
        Me.Top = frmCyvibex.Top + (frmCyvibex.Height / 2) - (Me.Height / 2)
        Me.Left = frmCyvibex.Left + (frmCyvibex.Width / 2) - (Me.Width / 2)
        Label1.Text = "Flow Rate " & FlowRateSign
        TempString = Flowrate
        If Units = "Metric" Then TempString = Flowrate * 0.0689475728
        FormatDim()
        TextBox1.Text = TempString
        Me.Text = Label1.Text

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The validator keeps this form open with its message, or stores, redraws and closes it.
        InputFigure = TextBox1.Text
        If IsNumeric(InputFigure) Then InputFigure = CDbl(InputFigure)
        PsizValidateFlowRate()
    End Sub

End Class
