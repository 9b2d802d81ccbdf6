Public Class frmDataInput_Pwal

    Private Sub frmDataInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centres this form on frmCyvibex. The validators reopen this form after a rejected entry,
        ' so the current value is always shown from the stored one here.
        Me.Top = frmCyvibex.Top + (frmCyvibex.Height / 2) - (Me.Height / 2)
        Me.Left = frmCyvibex.Left + (frmCyvibex.Width / 2) - (Me.Width / 2)
        If ActiveData = "Design Pressure" Then Label1.Text = "Design Pressure " & PressureSign : TempString = DesignPressure
        If ActiveData = "Design Temperature" Then Label1.Text = "Design Temperature " & Chr(176) & TempSign : TempString = Math.Round(DesTemp)
        ' The corrosion allowance is stored in inches and shown in mm in Metric.
        If ActiveData = "Corrosion Allowance" Then Label1.Text = "Corrosion Allowance " & IIf(Units = "Imperial", "in", "mm") : TempString = Val(CorrosionAllowance) * IIf(Units = "Imperial", 1, 25.4)
        If ActiveData = "Mill Tolerance" Then Label1.Text = "Mill Tolerance %" : TempString = MillTolerance
        FormatDim()
        TextBox1.Text = TempString
        Me.Text = Label1.Text

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The validators compare InputFigure as a number, then store, save, redraw and close this
        ' form, or reopen it after their message; nothing here touches the form after the call.
        InputFigure = TextBox1.Text
        If IsNumeric(InputFigure) Then InputFigure = CDbl(InputFigure)
        If ActiveData = "Design Pressure" Then PwalValidateDesignPressure()
        If ActiveData = "Design Temperature" Then PwalValidateDesignTemperature()
        If ActiveData = "Corrosion Allowance" Then PwalValidateCorrosionAllowance()
        If ActiveData = "Mill Tolerance" Then PwalValidateMillTolerance()
    End Sub

End Class
