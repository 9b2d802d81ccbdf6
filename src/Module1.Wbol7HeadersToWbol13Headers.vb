' Fills the header area of frmCyvibex for one fitting table per routine and works out dimensions
' for the selected fitting. Each routine builds a size-and-title caption in Label1 and shows a
' weight taken from the small-size row of table 2, scaled by WeightFactor. It then computes a
' figure from table 1's main-size row and rows of tables 2 and 3, and writes it back into
' ActiveDba(1, MainSize, …). Finally it blanks Labels 3 to 6 and docks Label7 above the right half
' of the status strip. All values move through module-level state such as ActiveDba, MainSize,
' SmallSize, ScheduleIndex, c, AnyInt and TempString, so a routine sees what earlier code left
' there.
Partial Module Module1
    Sub Wbol7_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        ' Val reads leading numeric text and gives 0 for text such as "N/A", so a missing weight
        ' shows as 0. Math.Round with two places rounds midpoints to even, e.g. 0.125 shows as
        ' 0.12.
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 12)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        ' Column 7 becomes half of main-size column 3 plus small-size column 3, e.g. 100 and 40
        ' give 90. Str puts a leading space before a positive number, and this value is stored
        ' without going through FormatDim_Zero_Dec_Places.
        ActiveDba(1, MainSize, 7) = Str(Val(ActiveDba(1, MainSize, 3)) / 2 + Val(ActiveDba(2, SmallSize, 3)))
        ' Columns 10 and 11 are copied as text from small-size columns 4 and 5 with no arithmetic.
        ActiveDba(1, MainSize, 10) = ActiveDba(2, SmallSize, 4)
        ActiveDba(1, MainSize, 11) = ActiveDba(2, SmallSize, 5)
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Label7 sits 8 pixels above the status strip, takes half its width and stops 8 pixels
        ' short of its right edge. For example, a strip at Left 0 that is 800 wide gives Width 400
        ' and Left 392.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = Math.Round(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Wbol8_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 8)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        ' AnyInt holds half of main-size column 3, the h used in the root term below.
        AnyInt = Val(ActiveDba(1, MainSize, 3)) / 2
        ' With R taken from table 3, column 9 becomes small column 3 plus √((R+h)² − R²). For
        ' example, h 50 and R 150 give √17500, about 132.29, so small column 3 of 40 gives about
        ' 172.29 before formatting.
        ActiveDba(1, MainSize, 9) = Val(ActiveDba(2, SmallSize, 3)) + (((Val(ActiveDba(3, MainSize, 5)) + AnyInt) ^ 2 - Val(ActiveDba(3, MainSize, 5)) ^ 2) ^ 0.5)
        TempString = ActiveDba(1, MainSize, 9)
        ' The raw value is placed in TempString, formatted by the call, and the TempString left
        ' afterwards is written back, so these three steps must stay in this order.
        FormatDim_Zero_Dec_Places()
        ActiveDba(1, MainSize, 9) = TempString
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = Math.Round(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Wbol9_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 8)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        AnyInt = Val(ActiveDba(1, MainSize, 3)) / 2
        ' √(2h²) is h times root two: h 50 gives √5000, about 70.7, before it is held in AnyInt.
        AnyInt = ((AnyInt ^ 2) * 2) ^ 0.5
        TempString = AnyInt + Val(ActiveDba(2, SmallSize, 3))
        FormatDim_Zero_Dec_Places()
        ' Unlike Wbol7_Headers and Wbol8_Headers, the result lands in column 10 rather than column
        ' 7 or 9.
        ActiveDba(1, MainSize, 10) = TempString
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = Math.Round(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Wbol10_Headers()
        ' Here the second size in the caption is read from table 2 rather than table 1, and the
        ' caption adds class and schedule.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(2, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " Sch-" & Sch
        A = ActiveDba(2, MainSize, 6)
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        ' c selects small column 3, 4 or 5 for the current schedule. For a ScheduleIndex outside
        ' 4–9, 12–13 and 17–18, none of these lines runs and c keeps whatever value it last held.
        If ScheduleIndex >= 4 And ScheduleIndex <= 9 Then c = 0
        If ScheduleIndex >= 12 And ScheduleIndex <= 13 Then c = 1
        If ScheduleIndex >= 17 And ScheduleIndex <= 18 Then c = 2
        ' An "N/A" entry is stored as "N/A" instead of letting Val turn it into 0 and producing a
        ' misleading number.
        If ActiveDba(2, SmallSize, 3 + c) <> "N/A" Then
            ActiveDba(1, MainSize, 10) = Str(Val(ActiveDba(1, MainSize, 3)) / 2 + Val(ActiveDba(2, SmallSize, 3 + c)))
            TempString = ActiveDba(1, MainSize, 10)
            FormatDim_Zero_Dec_Places()
            ActiveDba(1, MainSize, 10) = TempString
        Else
            ActiveDba(1, MainSize, 10) = "N/A"
        End If
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = Math.Round(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Wbol11_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(2, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " Sch-" & Sch
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        ' In this table the schedule ranges map to only two columns: 3 for indexes 4–13 and 4 for
        ' 17–18.
        If ScheduleIndex >= 4 And ScheduleIndex <= 13 Then c = 0
        If ScheduleIndex >= 17 And ScheduleIndex <= 18 Then c = 1
        If ActiveDba(2, SmallSize, 3 + c) <> "N/A" Then
            AnyInt = Val(ActiveDba(1, MainSize, 3)) / 2
            ' This is the same root term as in Wbol8_Headers, less R, plus the selected small
            ' column. For example, h 50, R 150 and a small value of 60 give 60 + 132.29 − 150,
            ' about 42.29, before formatting.
            ActiveDba(1, MainSize, 10) = Val(ActiveDba(2, SmallSize, 3 + c)) + (((Val(ActiveDba(3, MainSize, 5)) + AnyInt) ^ 2 - Val(ActiveDba(3, MainSize, 5)) ^ 2) ^ 0.5) - Val(ActiveDba(3, MainSize, 5))
            TempString = ActiveDba(1, MainSize, 10)
            FormatDim_Zero_Dec_Places()
            ActiveDba(1, MainSize, 10) = TempString
        Else
            ActiveDba(1, MainSize, 10) = "N/A"
        End If
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = Math.Round(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Wbol12_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " Sch-" & Sch
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        If ScheduleIndex >= 4 And ScheduleIndex <= 13 Then c = 0
        If ScheduleIndex >= 17 And ScheduleIndex <= 18 Then c = 1
        If ActiveDba(2, SmallSize, 3 + c) <> "N/A" Then
            AnyInt = Val(ActiveDba(1, MainSize, 3)) / 2
            ' This matches the root-two step of Wbol9_Headers, but the result is guarded by the
            ' "N/A" check and uses the schedule-selected column.
            AnyInt = ((AnyInt ^ 2) * 2) ^ 0.5
            ActiveDba(1, MainSize, 10) = Str(AnyInt + Val(ActiveDba(2, SmallSize, 3 + c)))
            TempString = ActiveDba(1, MainSize, 10)
            FormatDim_Zero_Dec_Places()
            ActiveDba(1, MainSize, 10) = TempString
        Else
            ActiveDba(1, MainSize, 10) = "N/A"
        End If
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = Math.Round(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Wbol13_Headers()
        ' The caption carries no schedule, and the dimension always uses small column 3 with no
        ' schedule offset.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        TempString = Math.Round(Val(ActiveDba(2, SmallSize, 4)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        If ActiveDba(2, SmallSize, 3) <> "N/A" Then
            ' For example, main column 3 of 100 and small column 3 of 40 give 90, which is then
            ' formatted through TempString.
            ActiveDba(1, MainSize, 10) = Str(Val(ActiveDba(1, MainSize, 3)) / 2 + Val(ActiveDba(2, SmallSize, 3)))
            TempString = ActiveDba(1, MainSize, 10)
            FormatDim_Zero_Dec_Places()
            ActiveDba(1, MainSize, 10) = TempString
        Else
            ActiveDba(1, MainSize, 10) = "N/A"
        End If
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = Math.Round(frmCyvibex.StatusStrip1.Width / 2)
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
End Module
