Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Partial Module Module1
    ''' <summary>
    ''' Late-bound under Option Strict Off, so the range checks below compare it as a number.
    ''' </summary>
    Public InputFigure As Object

    'DESIGN TEMPERATURE VALIDATION

    'UNITS

    'VALIDATION TEST VARIABLE

    Public Sub PwalValidateDesignPressure()
        'To PressureWallThickness


        'VALIDATION -  NOT NUMERIC
        'VALIDATION -  NOT NUMERIC
        If IsNumeric(frmDataInput_Pwal.TextBox1.Text) = True Then

            ' Numeric entries do nothing here and fall through to the range checks.
            A = A

        Else


            'VALIDATION -  NOT NUMERIC
            MsgBox("Please enter a valid numerical value")


            ' If Units is neither value, a non-numeric entry does not exit and still reaches the
            ' range checks.
            If Units = "Imperial" Then

                ' Closing and reshowing the dialog keeps the user in it after a rejected entry.
                frmDataInput_Pwal.Close()
                frmDataInput_Pwal.Show()

                Exit Sub

            ElseIf Units = "Metric" Then


                'FOR CLARITY
                TempString = DesignPressure

                frmDataInput_Pwal.Close()
                frmDataInput_Pwal.Show()

                Exit Sub

            End If

        End If
        'VALIDATION -  NOT NUMERIC


        'Lower Limit
        'Lower Limit
    If InputFigure < 20 And Units = "Imperial" Then

            MsgBox("Minimum Pressure for Calculation is 20psig")


            frmDataInput_Pwal.Close()
            frmDataInput_Pwal.Show()


            Exit Sub

        End If



    ' The metric limits of 1.4 to 1400 barg mirror the imperial 20 to 20000 psig at about 14.5 psi
    ' per bar.
    If InputFigure < 1.4 And Units = "Metric" Then

            MsgBox("Minimum Pressure for Calculation is 1.4 Barg")


            frmDataInput_Pwal.Close()
            frmDataInput_Pwal.Show()


            Exit Sub

        End If

        'Upper Limit
        'Upper Limit
        If InputFigure > 20000 And Units = "Imperial" Then

            MsgBox("Maximum Pressure for Calculation is 20000psig")


            frmDataInput_Pwal.Close()
            frmDataInput_Pwal.Show()


            Exit Sub

        End If

        If InputFigure > 1400 And Units = "Metric" Then

            MsgBox("Maximum Pressure for Calculation is 1400 Barg")


            frmDataInput_Pwal.Close()
            frmDataInput_Pwal.Show()


            Exit Sub

        End If


        'Save User Input Data
        DesignPressure = InputFigure
        '-------------------

        'Save User Database Preference
        SaveSettings()
        '-------------------------------

        'Reset Click State To False 
        Clicker()
        '---------------------------

        'Dialog Box Close
        frmDataInput_Pwal.Close()

    End Sub

    Public Sub PwalValidateDesignTemperature()
        'To PressureWallThickness


        'VALIDATION -  NOT NUMERIC
        'VALIDATION -  NOT NUMERIC
        If IsNumeric(frmDataInput_Pwal.TextBox1.Text) = True Then

            A = A

        Else


            'VALIDATION -  NOT NUMERIC
            MsgBox("Please enter a valid numerical value")


            If DegUnits = "Fahrenheit" Then

                frmDataInput_Pwal.Close()
                frmDataInput_Pwal.Show()

                Exit Sub

            ElseIf DegUnits = "Celsius" Then

                frmDataInput_Pwal.Close()
                frmDataInput_Pwal.Show()

                Exit Sub

            End If


        End If
        'VALIDATION -  NOT NUMERIC


        'Lower Limit
        If Material = "Carbon Steel" Then

    ' Carbon steel allows 32 to 1100 F, or 0 to 593 C. (1100 - 32) / 1.8 = 593.3.
    If InputFigure < 32 And DegUnits = "Fahrenheit" Then

                MsgBox("Minimum Temperature for Calculation is 32 Deg F")


                frmDataInput_Pwal.Close()
                frmDataInput_Pwal.Show()


                Exit Sub

            ElseIf InputFigure < 0 And DegUnits = "Celsius" Then

                MsgBox("Minimum Temperature for Calculation is 0 Deg C")

                frmDataInput_Pwal.Close()
                frmDataInput_Pwal.Show()


                Exit Sub

            End If

        End If

        ' Stainless steel allows -325 to 1500 F, or -198 to 815 C. (1500 - 32) / 1.8 = 815.6.
        If Material = "Stainless Steel" Then

            If InputFigure < -325 And DegUnits = "Fahrenheit" Then

                MsgBox("Minimum Temperature for Calculation is -325 Deg F")

                frmDataInput_Pwal.Close()
                frmDataInput_Pwal.Show()


                Exit Sub

            ElseIf InputFigure < -198 And DegUnits = "Celsius" Then

                MsgBox("Minimum Temperature for Calculation is -198 Deg C")

                frmDataInput_Pwal.Close()
                frmDataInput_Pwal.Show()


                Exit Sub

            End If

        End If

        'Upper Limit
        If Material = "Carbon Steel" Then

            If InputFigure > 1100 And DegUnits = "Fahrenheit" Then

                MsgBox("Maximum Temperature for Calculation is 1100 Deg F")


                frmDataInput_Pwal.Close()
                frmDataInput_Pwal.Show()


                Exit Sub

            ElseIf InputFigure > 593 And DegUnits = "Celsius" Then

                MsgBox("Maximum Temperature for Calculation is 593 Deg C")

                frmDataInput_Pwal.Close()
                frmDataInput_Pwal.Show()


                Exit Sub

            End If

        End If

        If Material = "Stainless Steel" Then

            If InputFigure > 1500 And DegUnits = "Fahrenheit" Then

                MsgBox("Maximum Temperature for Calculation is 1500 Deg F")

                frmDataInput_Pwal.Close()
                frmDataInput_Pwal.Show()


                Exit Sub

            ElseIf InputFigure > 815 And DegUnits = "Celsius" Then

                MsgBox("Maximum Temperature for Calculation is 815 Deg C")

                frmDataInput_Pwal.Close()
                frmDataInput_Pwal.Show()


                Exit Sub

            End If

        End If

        'GET TEMPERATURE
        If DegUnits = "Fahrenheit" Then

            ' Both branches store the entry unchanged. If DegUnits is neither value, DesTemp keeps
            ' its old value but settings are still saved.
            DesTemp = InputFigure


        End If


        If DegUnits = "Celsius" Then

            DesTemp = InputFigure


        End If

        'Save User Database Preference
        SaveSettings()

        'Reset Click State To False 
        Clicker()

        'Dialog Box Close
        frmDataInput_Pwal.Close()

    End Sub


    Public Sub PtemValidateDesignTemperature()
        'To PressureWallThickness


        'VALIDATION -  NOT NUMERIC
        'VALIDATION -  NOT NUMERIC
        If IsNumeric(frmDataInput_Ptem.TextBox1.Text) = True Then

            A = A

        Else


            'VALIDATION -  NOT NUMERIC
            MsgBox("Please enter a valid numerical value")


            ' On rejection this dialog stays open and the box is reset to the previous value
            ' rather than reopened.
            If DegUnits = "Fahrenheit" Then

                frmDataInput_Ptem.TextBox1.Text = Math.Round(DesTemp)
                frmDataInput_Ptem.TextBox1.Refresh()
                Exit Sub

            ElseIf DegUnits = "Celsius" Then


                frmDataInput_Ptem.TextBox1.Text = Math.Round(DesTemp)
                frmDataInput_Ptem.TextBox1.Refresh()
                Exit Sub


            End If


        End If
        'VALIDATION -  NOT NUMERIC


        If InputFigure < 33 And DegUnits = "Fahrenheit" Then

            MsgBox("Minimum Temperature for Calculation is 33 Deg F")

            'To spress the "?" mark (VB 6 "Validation" bug) on an decimal place error on the temperature textbox as empty 
            frmDataInput_Ptem.TextBox1.Text = Math.Round(DesTemp)
            frmDataInput_Ptem.TextBox1.Refresh()
            Exit Sub

        ElseIf InputFigure < 1 And DegUnits = "Celsius" Then

            MsgBox("Minimum Temperature for Calculation is 1 Deg C")

            'To spress the "?" mark (VB 6 "Validation" bug) on an decimal place error on the temperature textbox as empty 
            frmDataInput_Ptem.TextBox1.Text = TempString
            frmDataInput_Ptem.TextBox1.Refresh()
            Exit Sub

        End If

        'Upper Limit
        If InputFigure > 1000 And DegUnits = "Fahrenheit" Then

            MsgBox("Maximum Temperature for Calculation is 1000 Deg F")

            'To spress the "?" mark (VB 6 "Validation" bug) on an decimal place error on the temperature textbox as empty 
            frmDataInput_Ptem.TextBox1.Text = Math.Round(DesTemp)
            frmDataInput_Ptem.TextBox1.Refresh()
            Exit Sub

        ElseIf InputFigure > 538 And DegUnits = "Celsius" Then

            MsgBox("Maximum Temperature for Calculation is 538 Deg C")

            'To spress the "?" mark (VB 6 "Validation" bug) on an decimal place error on the temperature textbox as empty 
            TempString = Math.Round((DesTemp - 32) / 1.8)
            frmDataInput_Ptem.TextBox1.Text = TempString
            frmDataInput_Ptem.TextBox1.Refresh()
            Exit Sub

        End If


        'GET TEMPERATURE
        If DegUnits = "Fahrenheit" Then

            DesTemp = InputFigure


        End If


        If DegUnits = "Celsius" Then

            DesTemp = InputFigure


        End If


        'Save User Database Preference
        SaveSettings()

        'Reset Click State To False 
        Clicker()

        'Dialog Box Close
        frmDataInput_Ptem.Close()

    End Sub

    Public Sub PwalValidateCorrosionAllowance()
        'To PressureWallThickness


        'VALIDATION -  NOT NUMERIC
        If IsNumeric(frmDataInput_Pwal.TextBox1.Text) = True Then

            A = A

        Else


            'VALIDATION -  NOT NUMERIC
            MsgBox("Please enter a numerical value")


            If Units = "Imperial" Then

                ' Restores the previous value to two decimals. Math.Round rounds halves to even,
                ' so 0.125 becomes Round(12.5) = 12, which shows as 0.12.
                frmDataInput_Pwal.TextBox1.Text = Math.Round(CorrosionAllowance * 100) / 100
                frmDataInput_Pwal.TextBox1.Refresh()
                Exit Sub


            ElseIf Units = "Metric" Then


                ' Shows the stored inch value in millimetres, e.g. 0.125 in becomes 3.175 mm.
                TempString = CorrosionAllowance * 25.4
                FormatDim()
                frmDataInput_Pwal.TextBox1.Text = TempString
                frmDataInput_Pwal.TextBox1.Refresh()
                Exit Sub

            End If

        End If
        'VALIDATION -  NOT NUMERIC


        'Lower Limit
        If InputFigure < 0 And Units = "Imperial" Then

            MsgBox("Minimum Corrosion Allowance for Calculation is 0 Inches")


            frmDataInput_Pwal.TextBox1.Text = Math.Round(Val(CorrosionAllowance))
            frmDataInput_Pwal.TextBox1.Refresh()

            Exit Sub

        ElseIf InputFigure < 0 And Units = "Metric" Then

            MsgBox("Minimum Corrosion Allowance for Calculation is 0mm")

            frmDataInput_Pwal.TextBox1.Text = Math.Round(CorrosionAllowance * 25.4)
            frmDataInput_Pwal.TextBox1.Refresh()


            Exit Sub

        End If

        'Upper Limit
        If InputFigure > 0.375 And Units = "Imperial" Then

            MsgBox("Maximum Corrosion Allowance for Calculation is 0.375 Inches")


            frmDataInput_Pwal.TextBox1.Text = Math.Round(Val(CorrosionAllowance))
            frmDataInput_Pwal.TextBox1.Refresh()


            Exit Sub

        ElseIf InputFigure > 10 And Units = "Metric" Then

            MsgBox("Maximum Corrosion Allowance for Calculation is 10mm")

            frmDataInput_Pwal.TextBox1.Text = Math.Round(CorrosionAllowance * 25.4)
            frmDataInput_Pwal.TextBox1.Refresh()

            Exit Sub

        End If


        'GET VALUES FOR DISPLAY AFTER USER VALIDATION

        If Units = "Imperial" Then

            CorrosionAllowance = InputFigure

        End If

        ' Corrosion allowance is always stored in inches. A metric entry is divided by 25.4, so 3
        ' mm becomes 0.118 in.
        If Units = "Metric" Then

            'Save User Input Data

            CorrosionAllowance = InputFigure / 25.4

        End If


        'Save User Database Preference
        SaveSettings()

        'Reset Click State To False 
        Clicker()

        'Dialog Box Close
        frmDataInput_Pwal.Close()

    End Sub

    Public Sub PwalValidateMillTolerance()


        'VALIDATION -  NOT NUMERIC
        If IsNumeric(frmDataInput_Pwal.TextBox1.Text) = True Then

            A = A

        Else


            'VALIDATION -  NOT NUMERIC
            MsgBox("Please enter a numerical value")
            If Units = "Imperial" Then

                ' MillTolerance is a String. Under Option Strict Off it is converted for the
                ' arithmetic, so 12.5 gives 1250 / 100 = 12.5.
                frmDataInput_Pwal.TextBox1.Text = Math.Round(MillTolerance * 100) / 100
                frmDataInput_Pwal.TextBox1.Refresh()
                Exit Sub


            ElseIf Units = "Metric" Then


                TempString = MillTolerance * 25.4
                FormatDim()
                frmDataInput_Pwal.TextBox1.Text = TempString
                frmDataInput_Pwal.TextBox1.Refresh()
                Exit Sub


            End If

        End If
        'VALIDATION -  NOT NUMERIC

        If InputFigure < 0 Then

            MsgBox("Minimum Mill Tolerance for Calculation is 0%")

            TempString = MillTolerance

            FormatDim()

            frmDataInput_Pwal.TextBox1.Text = TempString
            frmDataInput_Pwal.TextBox1.Refresh()

            Exit Sub

        ElseIf InputFigure > 12.5 Then

            MsgBox("Maximum Mill Tolerance for Calculation is 12.50%")

            TempString = MillTolerance

            FormatDim()

            frmDataInput_Pwal.TextBox1.Text = TempString
            frmDataInput_Pwal.TextBox1.Refresh()

            Exit Sub

        End If


        'Save User Input Data
        MillTolerance = InputFigure

        'Save User Database Preference
        SaveSettings()

        'Reset Click State To False 
        Clicker()

        'Dialog Box Close
        frmDataInput_Pwal.Close()


    End Sub


End Module
