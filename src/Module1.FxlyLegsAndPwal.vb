' Sizes expansion legs and loops from temperature change, run length and pipe outside diameter,
' and works out a minimum pipe wall thickness from a material temperature–stress chart. It then
' picks the first listed schedule whose wall is thicker than that minimum. Every routine talks
' through module-level state: Pwal1 loads the pipe database and then calls Pwal1_Headers.
' Pwal1_Headers runs PwalCalculate, which must fill TempPress through LoadPwalTempPressChart
' before it interpolates. FindNearestSchedule reads PwalThick3 from PwalCalculate and has
' LoadPipingFile fill PwallCyviBex for the schedule selected by xxc.
Option Strict Off
Option Explicit On

Partial Module Module1

	''' <summary>
	''' Konstant and ExpnFactor are set by the leg routines, and ColCount is the number of CSV
	''' columns copied per line by the loaders.
	''' </summary>
	Public Konstant As Object
	Public ExpnFactor As Object
	Public Any_x As Object
    Public ColCount As Object
	
	
	''' <summary>
	''' Converts to °C and mm, then Ans1 = Konstant·√(OD in inches · |ΔT| · length in mm) and Ans2 =
	''' 0.012 mm per °C per metre times ExpnFactor. For example, carbon steel with ΔT 100 and 10000
	''' mm gives Ans2 = 0.012·100·10 = 12 mm. If Material is neither steel, Konstant and ExpnFactor
	''' keep whatever the previous call left.
	''' </summary>
	Public Sub Calc_Leg()
		If TempSign = "F" Then
			CalcDestemp = CSng((DesTemp - 32) / 1.8)
			CalcAmbTemp = CSng((AmbTemp - 32) / 1.8)
		Else
			CalcDestemp = DesTemp
			CalcAmbTemp = AmbTemp
		End If
		If Units = "Imperial" Then
			CalcLength = CSng(Length * 25.4)
		Else
			CalcLength = Length
		End If
		If Material = "Carbon Steel" Then
			Konstant = 1.25
			ExpnFactor = 1
		End If
		If Material = "Stainless Steel" Then
			Konstant = 1.4
			ExpnFactor = 1.4
		End If
		OD = Val(ActiveDba(1, MainSize, 3)) / 25.4
		Ans1 = Konstant * (OD * System.Math.Abs(CalcDestemp - CalcAmbTemp) * CalcLength) ^ 0.5
		Ans2 = System.Math.Abs((0.012 * (CalcDestemp - CalcAmbTemp) * (CalcLength / 1000)) * ExpnFactor)
		' Both answers were worked in mm, so Imperial callers get inches back.
		If Units = "Imperial" Then
			Ans1 = CDbl(Ans1) / 25.4
			Ans2 = CDbl(Ans2) / 25.4
		End If
	End Sub

	''' <summary>
	''' Same conversions as Calc_Leg but with smaller constants, and the expansion is halved, so the
	''' 12 mm example becomes 6 mm.
	''' </summary>
	Public Sub Calc_LoopLeg()
		If TempSign = "F" Then
			CalcDestemp = CSng((DesTemp - 32) / 1.8)
			CalcAmbTemp = CSng((AmbTemp - 32) / 1.8)
		Else
			CalcDestemp = DesTemp
			CalcAmbTemp = AmbTemp
		End If
		If Units = "Imperial" Then
			CalcLength = CSng(Length * 25.4)
		Else
			CalcLength = Length
		End If
		
		If Material = "Carbon Steel" Then
			Konstant = 0.65
			ExpnFactor = 1
		End If
		If Material = "Stainless Steel" Then
			Konstant = 0.7
			ExpnFactor = 1.4
		End If
		OD = Val(ActiveDba(1, MainSize, 3)) / 25.4
		Ans1 = Konstant * (OD * System.Math.Abs(CalcDestemp - CalcAmbTemp) * CalcLength) ^ 0.5
		Ans2 = System.Math.Abs((0.012 * (CalcDestemp - CalcAmbTemp) * (CalcLength / 1000) / 2) * ExpnFactor)
		If Units = "Imperial" Then
			Ans1 = CDbl(Ans1) / 25.4
			Ans2 = CDbl(Ans2) / 25.4
		End If
	End Sub

	''' <summary>
	''' Clamps MainSize to the PipeSTD line count and persists it before any lookup. Column Sensor1
	''' (4) must hold a real value, otherwise the headers and form are skipped.
	''' </summary>
	Public Sub Pwal1()
		SubTab = "Pwal1a"
		TabbCount = 1
		TabbQty = 1
		MinMainSize = 3
		DataBaseName1 = "PipeSTD"
		DataFolder1 = "Pipe"
		Sensor1 = 4
		LoadDataBase1()
		If MainSize > LineQtyDbase1 Then
			MainSize = LineQtyDbase1
			SaveSettings()
			Clicker()
		End If
		frmCyvibex.Btn1.ToolTipText = "Size"
		frmCyvibex.Btn2.ToolTipText = "Material"
		frmCyvibex.Btn3.ToolTipText = "Design Pressure"
		frmCyvibex.Btn4.ToolTipText = "Design Temperature"
		frmCyvibex.Btn5.ToolTipText = "Corrosion Allowance"
		frmCyvibex.Btn6.ToolTipText = "Mill Tolerance"
		DesigBtns()
		If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
			ErrorMessageSizeSchedule()
			Exit Sub
		End If
		Pwal1_Headers()
		GotoForm()
	End Sub
	
	
	Public Sub Pwal1_Headers()
		' Computes the wall thickness, then writes the formatted result with an inch sign into
		' column 10 of the active size row so it displays with the other data.
		frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title
		PwalCalculate()
		TempString = PwalThick3
		FormatDim()
		ActiveDba(1, MainSize, 10) = (TempString & Inchsign)
		frmCyvibex.Label7.Text = ActivitySpecLong
		' Keeps Label7 eight pixels above the status strip, across its right half.
		frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
		frmCyvibex.Label7.Width = CInt(frmCyvibex.StatusStrip1.Width / 2)
		frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
	End Sub
	
	''' <summary>
	''' The stress chart is in °F, so temperatures are converted to °F and metric pressure is
	''' converted from bar to psi.
	''' </summary>
	Public Sub PwalCalculate()
		If TempSign = "C" Then
			CalcDestemp = CSng(DesTemp * 1.8 + 32)
		Else
			CalcDestemp = DesTemp
		End If
        If Units = "Metric" Then
            DesignPressureForCalc = DesignPressure / 0.0689475728
        Else
            DesignPressureForCalc = DesignPressure
        End If
		
        LoadPwalTempPressChart()
		A = A
		Dim y1 As Integer
		' Finds the first row whose temperature is at least the design temperature and
		' interpolates linearly from the row before it. Starting at 4 means row 3 is the lowest
		' lower bound. For example, rows 200→20 and 300→18 at 250 give 19, stored as 19000. If no
		' row qualifies, AllowableStress keeps its earlier value.
		For y1 = 4 To TempPressQty
			A = TempPress(y1, 1)
			If Val(TempPress(y1, 1)) >= CalcDestemp Then
				PressureRange = CStr(Val(TempPress(y1, 2)) - Val(TempPress(y1 - 1, 2)))
				TempLowerToCurrent = CStr(CalcDestemp - Val(TempPress(y1 - 1, 1)))
				TemperatureRange = CStr(Val(TempPress(y1, 1)) - Val(TempPress(y1 - 1, 1)))
				LowerPressure = CStr(Val(TempPress(y1 - 1, 2)))
				TemperaturePercent = CStr(CDbl(TempLowerToCurrent) / CDbl(TemperatureRange))
				AllowableStress = CStr(CDbl(PressureRange) * CDbl(TemperaturePercent) + CDbl(LowerPressure))
                AllowableStress = CStr(System.Math.Abs(CDbl(AllowableStress) * 1000))
                Exit For
			End If
		Next y1
		dia = Val(ActiveDba(1, MainSize, 3)) / 25.4 'to inches
		' t = P·D/(2S), plus corrosion allowance, divided by (1 − mill tolerance/100). For
		' example, P 1000, D 4.5 and S 19000 give 0.118, plus 0.0625 gives 0.181, and 0.181/0.875
		' gives 0.207.
		PwalThick = Str(Val(DesignPressureForCalc) * dia / (2 * Val(AllowableStress)))
		PwalThick2 = Str(Val(PwalThick) + Val(CorrosionAllowance))
        PwalThick3 = Str(Val(PwalThick2) / (1 - (Val(MillTolerance) / 100)))
		' A wall thicker than half the OD leaves no bore; the message warns, but the calculation
		' still continues.
		If dia < (Val(PwalThick3) * 2) Then
			Msg = "The bore would be smaller than is possible, please try a larger diameter pipe or lower pressure or temperature"
            MsgBox(Msg)
		End If
        PwalThick3 = Str(System.Math.Round(Val(PwalThick3) * InvDimFactor, 2))
	End Sub
	
	''' <summary>
	''' Copies the first two comma fields of each line of the material's CSV into TempPress from row
	''' 1, so a line with fewer than two fields throws.
	''' </summary>
	Public Sub LoadPwalTempPressChart()
		Any_x = 1
		c = 1
		Using Reader As New System.IO.StreamReader("Database\Pwal\" & Material & ".csv")
			Do While Reader.Peek() > -1
				FileLine = Reader.ReadLine()
				FileFields = FileLine.Split(",")
				Dim C1 As Object
				ColCount = 2
				For C1 = 0 To ColCount - 1
					A = FileFields(C1)
					TempPress(c, C1 + 1) = FileFields(C1)
				Next C1
				c = c + 1
			Loop
		End Using
		TempPressQty = c - 1
	End Sub
	
	''' <summary>
	''' Walks the schedules in iSch order, and carbon steel skips the "s" schedules. For each
	''' schedule it looks for the row whose column 2 equals this size's column 2 and whose column 4
	''' wall exceeds PwalThick3, and takes the first match.
	''' </summary>
	Public Sub FindNearestSchedule()
		SelectedSchedule = ""
		DesigiSpecs()
		Dim i, i2 As Integer
		For i = 1 To 18
			If Material = "Carbon Steel" AndAlso (iSch(i) = "5s" Or iSch(i) = "10s" Or iSch(i) = "40s" Or iSch(i) = "80s") Then
				c = c + 1
			Else
				LinesPwal = 1
				xxc = i
				LoadPipingFile()
				For i2 = 1 To LinesPwal
					A = PwallCyviBex(i2, 2)
					A = ActiveDba(1, MainSize, 2)
					If Val(PwallCyviBex(i2, 2)) = ActiveDba(1, MainSize, 2) And Val(PwallCyviBex(i2, 4)) > Val(PwalThick3) Then 'column 3 of pipe database
						SelectedSchedule = iSch(i)
						SelectedThickness = PwallCyviBex(i2, 4)
						' For metric, both the chosen wall and PwalThick3 are turned into mm, the
						' chosen wall rounded to two decimals.
						If Units = "Metric" Then
							SelectedThickness = Trim(Str(System.Math.Round(Val(SelectedThickness) * 25.4 * 100) / 100))
							PwalThick3 = PwalThick3 * 25.4
						End If
						GoTo FoundIt
					End If
				Next i2
			End If
        Next i
' Reached whether or not a match was found, this restores the original corrosion allowance,
' pressure and temperature.
FoundIt:
        CorrosionAllowance = Orig_CorrosionAllowance
        DesignPressure = Orig_DesignPressure
        DesTemp = Orig_Destemp
    End Sub

	
	Public Sub DesigiSpecs()
		iSch(1) = "5s"
		iSch(2) = "5"
		iSch(3) = "10s"
		iSch(4) = "10"
		iSch(5) = "20"
		iSch(6) = "30"
		iSch(7) = "40s"
		iSch(8) = "STD"
		iSch(9) = "40"
		iSch(10) = "60"
		iSch(11) = "80s"
		iSch(12) = "XS"
		iSch(13) = "80"
		iSch(14) = "100"
		iSch(15) = "120"
		iSch(16) = "140"
		iSch(17) = "160"
		iSch(18) = "XXS"
	End Sub
	
    ''' <summary>
    ''' xxc must be set first; each line's 13 fields go into PwallCyviBex from row 1, and LinesPwal
    ''' records the count.
    ''' </summary>
    Public Sub LoadPipingFile()
        Any_x = 1

        c = 1
        A = iSch(xxc)
        Using Reader As New System.IO.StreamReader("Database\Pipe\PIPE_Imperial_" & iSch(xxc) & ".csv")
            Do While Reader.Peek() > -1
                FileLine = Reader.ReadLine()
                FileFields = FileLine.Split(",")
                Dim C1 As Object
                ColCount = 13
                For C1 = 0 To ColCount - 1
                    A = FileFields(C1)
                    PwallCyviBex(c, C1 + 1) = FileFields(C1)

                Next
                c = c + 1
            Loop
        End Using
        LinesPwal = c - 1
    End Sub
	
	Public Sub PsizValidateFlowRate()
		Dim InputText As String
		InputText = frmDataInput_Psiz.TextBox1.Text
		' Non-numeric text is replaced by the stored Flowrate, rounded for Imperial or multiplied
		' by 0.0689475728 and formatted for Metric.
		If IsNumeric(InputText) Then
			A = A
		Else
			MsgBox("Please enter a valid numerical value")
			If Units = "Imperial" Then
				frmDataInput_Psiz.TextBox1.Text = System.Math.Round(Val(Flowrate))
				frmDataInput_Psiz.TextBox1.Refresh()
				Exit Sub
			ElseIf Units = "Metric" Then
				TempString = CStr(Flowrate * 0.0689475728)
				FormatDim()
				frmDataInput_Psiz.TextBox1.Text = TempString
				frmDataInput_Psiz.TextBox1.Refresh()
				Exit Sub
			End If
		End If
		
		' The range limits are 1–45000 for Imperial and 1–2800 for Metric. Only an InputFigure
		' inside them is stored, saved and closes the form; otherwise the box is restored as
		' above.
		If InputFigure < 1 And Units = "Imperial" Then
			MsgBox("Minimum Flow Rate for Calculation is 1 gmp")
			frmDataInput_Psiz.TextBox1.Text = System.Math.Round(Val(Flowrate))
			frmDataInput_Psiz.TextBox1.Refresh()
		ElseIf InputFigure < 1 And Units = "Metric" Then
			MsgBox("Minimum Flow Rate for Calculation is 1 l/s")
			TempString = CStr(Flowrate * 0.0689475728)
			FormatDim()
			frmDataInput_Psiz.TextBox1.Text = TempString
			frmDataInput_Psiz.TextBox1.Refresh()
		ElseIf InputFigure > 45000 And Units = "Imperial" Then
			MsgBox("Maximum Flow Rate for Calculation is 45000 gmp")
			frmDataInput_Psiz.TextBox1.Text = System.Math.Round(Val(Flowrate))
			frmDataInput_Psiz.TextBox1.Refresh()
		ElseIf InputFigure > 2800 And Units = "Metric" Then
			MsgBox("Maximum Flow Rate for Calculation is 2800 l/s")
			TempString = CStr(Flowrate * 0.0689475728)
			FormatDim()
			frmDataInput_Psiz.TextBox1.Text = TempString
			frmDataInput_Psiz.TextBox1.Refresh()
		Else
			Flowrate = InputFigure
			SaveSettings()
			Clicker()
			frmDataInput_Psiz.Close()
		End If
	End Sub
	
End Module
