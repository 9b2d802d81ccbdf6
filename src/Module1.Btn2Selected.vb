' Applies a choice made from a secondary list of options to the program's shared settings.
' Btn2Selected reads which category Btn2 currently stands for from its ToolTipText. It turns the
' 1-based ItemSelected position into that category's value, which is a fixed label, the caption of
' one of the Btn2_n option buttons, or a number. It writes that value into a module-level variable
' such as ValveClass, Table, Sch or ASMEClass. Several categories feed the same variable, so
' whichever was chosen last wins, and every call ends by running SaveSettings and then Clicker.
Partial Module Module1

    ''' <summary>
    ''' Expects ItemSelected to already hold the position of the picked entry, counted from 1 in the
    ''' order of the lists below; a position outside a category's listed range matches no line, so
    ''' that category's variable keeps its previous value.
    ''' </summary>
    Sub Btn2Selected()

        ' Recoloured before any category test, so this happens even when the tooltip names none of
        ' the categories below.
        frmCyvibex.Btn2.ForeColor = Color.White

        ' The blocks are separate Ifs rather than ElseIf, but ToolTipText holds one string at a
        ' time, so at most one block assigns anything on a given call.
        If frmCyvibex.Btn2.ToolTipText = "Valve Class" Then
            If ItemSelected = 1 Then ValveClass = "800#"
            If ItemSelected = 2 Then ValveClass = "1500#"
        End If

        ' Ten positions map to table letters that skip parts of the alphabet, so position 2 gives
        ' "D", not "B"; this order has to stay in step with the order the options are offered in.
        If frmCyvibex.Btn2.ToolTipText = "BS Table" Then
            If ItemSelected = 1 Then Table = "A"
            If ItemSelected = 2 Then Table = "D"
            If ItemSelected = 3 Then Table = "E"
            If ItemSelected = 4 Then Table = "F"
            If ItemSelected = 5 Then Table = "H"
            If ItemSelected = 6 Then Table = "J"
            If ItemSelected = 7 Then Table = "K"
            If ItemSelected = 8 Then Table = "R"
            If ItemSelected = 9 Then Table = "S"
            If ItemSelected = 10 Then Table = "T"
        End If
        ' Stored as text rather than a number, so "2.5" keeps its decimal form; positions 1 to 12
        ' cover the values listed.
        If frmCyvibex.Btn2.ToolTipText = "PN" Then
            If ItemSelected = 1 Then DinClass = "2.5"
            If ItemSelected = 2 Then DinClass = "6"
            If ItemSelected = 3 Then DinClass = "10"
            If ItemSelected = 4 Then DinClass = "16"
            If ItemSelected = 5 Then DinClass = "25"
            If ItemSelected = 6 Then DinClass = "40"
            If ItemSelected = 7 Then DinClass = "63"
            If ItemSelected = 8 Then DinClass = "100"
            If ItemSelected = 9 Then DinClass = "160"
            If ItemSelected = 10 Then DinClass = "250"
            If ItemSelected = 11 Then DinClass = "320"
            If ItemSelected = 12 Then DinClass = "400"
        End If
        If frmCyvibex.Btn2.ToolTipText = "Material" Then
            If ItemSelected = 1 Then Material = "Carbon Steel"
            If ItemSelected = 2 Then Material = "Stainless Steel"
        End If
        ' Unlike the fixed lists, the value is copied from the caption of the option button at
        ' that position, so Btn2_1 through Btn2_44 must already carry the thickness text when this
        ' runs.
        If frmCyvibex.Btn2.ToolTipText = "Wall Thickness" Then
            If ItemSelected = 1 Then PipeWallThk = frmCyvibex.Btn2_1.Text
            If ItemSelected = 2 Then PipeWallThk = frmCyvibex.Btn2_2.Text
            If ItemSelected = 3 Then PipeWallThk = frmCyvibex.Btn2_3.Text
            If ItemSelected = 4 Then PipeWallThk = frmCyvibex.Btn2_4.Text
            If ItemSelected = 5 Then PipeWallThk = frmCyvibex.Btn2_5.Text
            If ItemSelected = 6 Then PipeWallThk = frmCyvibex.Btn2_6.Text
            If ItemSelected = 7 Then PipeWallThk = frmCyvibex.Btn2_7.Text
            If ItemSelected = 8 Then PipeWallThk = frmCyvibex.Btn2_8.Text
            If ItemSelected = 9 Then PipeWallThk = frmCyvibex.Btn2_9.Text
            If ItemSelected = 10 Then PipeWallThk = frmCyvibex.Btn2_10.Text
            If ItemSelected = 11 Then PipeWallThk = frmCyvibex.Btn2_11.Text
            If ItemSelected = 12 Then PipeWallThk = frmCyvibex.Btn2_12.Text
            If ItemSelected = 13 Then PipeWallThk = frmCyvibex.Btn2_13.Text
            If ItemSelected = 14 Then PipeWallThk = frmCyvibex.Btn2_14.Text
            If ItemSelected = 15 Then PipeWallThk = frmCyvibex.Btn2_15.Text
            If ItemSelected = 16 Then PipeWallThk = frmCyvibex.Btn2_16.Text
            If ItemSelected = 17 Then PipeWallThk = frmCyvibex.Btn2_17.Text
            If ItemSelected = 18 Then PipeWallThk = frmCyvibex.Btn2_18.Text
            If ItemSelected = 19 Then PipeWallThk = frmCyvibex.Btn2_19.Text
            If ItemSelected = 20 Then PipeWallThk = frmCyvibex.Btn2_20.Text
            If ItemSelected = 21 Then PipeWallThk = frmCyvibex.Btn2_21.Text
            If ItemSelected = 22 Then PipeWallThk = frmCyvibex.Btn2_22.Text
            If ItemSelected = 23 Then PipeWallThk = frmCyvibex.Btn2_23.Text
            If ItemSelected = 24 Then PipeWallThk = frmCyvibex.Btn2_24.Text
            If ItemSelected = 25 Then PipeWallThk = frmCyvibex.Btn2_25.Text
            If ItemSelected = 26 Then PipeWallThk = frmCyvibex.Btn2_26.Text
            If ItemSelected = 27 Then PipeWallThk = frmCyvibex.Btn2_27.Text
            If ItemSelected = 28 Then PipeWallThk = frmCyvibex.Btn2_28.Text
            If ItemSelected = 29 Then PipeWallThk = frmCyvibex.Btn2_29.Text
            If ItemSelected = 30 Then PipeWallThk = frmCyvibex.Btn2_30.Text
            If ItemSelected = 31 Then PipeWallThk = frmCyvibex.Btn2_31.Text
            If ItemSelected = 32 Then PipeWallThk = frmCyvibex.Btn2_32.Text
            If ItemSelected = 33 Then PipeWallThk = frmCyvibex.Btn2_33.Text
            If ItemSelected = 34 Then PipeWallThk = frmCyvibex.Btn2_34.Text
            If ItemSelected = 35 Then PipeWallThk = frmCyvibex.Btn2_35.Text
            If ItemSelected = 36 Then PipeWallThk = frmCyvibex.Btn2_36.Text
            If ItemSelected = 37 Then PipeWallThk = frmCyvibex.Btn2_37.Text
            If ItemSelected = 38 Then PipeWallThk = frmCyvibex.Btn2_38.Text
            If ItemSelected = 39 Then PipeWallThk = frmCyvibex.Btn2_39.Text
            If ItemSelected = 40 Then PipeWallThk = frmCyvibex.Btn2_40.Text
            If ItemSelected = 41 Then PipeWallThk = frmCyvibex.Btn2_41.Text
            If ItemSelected = 42 Then PipeWallThk = frmCyvibex.Btn2_42.Text
            If ItemSelected = 43 Then PipeWallThk = frmCyvibex.Btn2_43.Text
            If ItemSelected = 44 Then PipeWallThk = frmCyvibex.Btn2_44.Text
            ' In Imperial units the last character of the caption is dropped, so a six-character
            ' caption leaves its first five; the value must be non-empty, because a length of 0
            ' gives Mid a length of -1 and Mid then raises an error.
            If Units = "Imperial" Then
                PipeWallThk = Mid(PipeWallThk, 1, Len(PipeWallThk) - 1)
            End If

        End If
        ' Nominal Weight and Thickness both store the raw position in the same index with no range
        ' check, so whatever reads NominalWeightIndex decides what each position means.
        If frmCyvibex.Btn2.ToolTipText = "Nominal Weight" Then
            NominalWeightIndex = ItemSelected
        End If
        If frmCyvibex.Btn2.ToolTipText = "Thickness" Then
            NominalWeightIndex = ItemSelected
        End If
        ' Eighteen positions in a mixed order of suffixed, plain and lettered schedules; inserting
        ' an entry shifts every later position and changes what existing selections resolve to.
        If frmCyvibex.Btn2.ToolTipText = "Schedule" Then
            If ItemSelected = 1 Then Sch = "5s"
            If ItemSelected = 2 Then Sch = "5"
            If ItemSelected = 3 Then Sch = "10s"
            If ItemSelected = 4 Then Sch = "10"
            If ItemSelected = 5 Then Sch = "20"
            If ItemSelected = 6 Then Sch = "30"
            If ItemSelected = 7 Then Sch = "40s"
            If ItemSelected = 8 Then Sch = "STD"
            If ItemSelected = 9 Then Sch = "40"
            If ItemSelected = 10 Then Sch = "60"
            If ItemSelected = 11 Then Sch = "80s"
            If ItemSelected = 12 Then Sch = "XS"
            If ItemSelected = 13 Then Sch = "80"
            If ItemSelected = 14 Then Sch = "100"
            If ItemSelected = 15 Then Sch = "120"
            If ItemSelected = 16 Then Sch = "140"
            If ItemSelected = 17 Then Sch = "160"
            If ItemSelected = 18 Then Sch = "XXS"
        End If
        ' Four positions; any other value leaves Rating unchanged.
        If frmCyvibex.Btn2.ToolTipText = "Rating" Then
            If ItemSelected = 1 Then Rating = "2000#"
            If ItemSelected = 2 Then Rating = "3000#"
            If ItemSelected = 3 Then Rating = "6000#"
            If ItemSelected = 4 Then Rating = "9000#"
        End If
        ' The size is an offset from LowerLimit rather than a lookup: with LowerLimit 3, position
        ' 1 gives 3 and position 4 gives 6, so LowerLimit has to match the list currently shown
        ' before this runs.
        If frmCyvibex.Btn2.ToolTipText = "Pipe 2 Size" Then
            SmallSize = LowerLimit + ItemSelected - 1
        End If
        ' Positions 1 to 6 pass straight through; 0 or anything above 6 leaves APIRatingIndex as
        ' it was, unlike the Nominal Weight branch, which copies any value.
        If frmCyvibex.Btn2.ToolTipText = "API Rating" Then
            If ItemSelected = 1 Then APIRatingIndex = 1
            If ItemSelected = 2 Then APIRatingIndex = 2
            If ItemSelected = 3 Then APIRatingIndex = 3
            If ItemSelected = 4 Then APIRatingIndex = 4
            If ItemSelected = 5 Then APIRatingIndex = 5
            If ItemSelected = 6 Then APIRatingIndex = 6
        End If

        ' Same seven-entry table as the Pipe 1 ASME Class block below; both write ASMEClass, so
        ' editing one list without the other makes the same position mean different classes.
        If frmCyvibex.Btn2.ToolTipText = "ASME Class" Then
            If ItemSelected = 1 Then ASMEClass = "150#"
            If ItemSelected = 2 Then ASMEClass = "300#"
            If ItemSelected = 3 Then ASMEClass = "400#"
            If ItemSelected = 4 Then ASMEClass = "600#"
            If ItemSelected = 5 Then ASMEClass = "900#"
            If ItemSelected = 6 Then ASMEClass = "1500#"
            If ItemSelected = 7 Then ASMEClass = "2500#"
        End If
        ' Small Size and Branch Size reuse the Pipe 2 Size offset formula, and all three write
        ' SmallSize.
        If frmCyvibex.Btn2.ToolTipText = "Small Size" Then
            SmallSize = LowerLimit + ItemSelected - 1
        End If
        If frmCyvibex.Btn2.ToolTipText = "Branch Size" Then
            SmallSize = LowerLimit + ItemSelected - 1
        End If

        ' Positions 1 to 9 are stored unchanged; any other value leaves InsThkIndex as it was.
        If frmCyvibex.Btn2.ToolTipText = "Pipe 1 Insulation Thickness" Then
            If ItemSelected = 1 Then InsThkIndex = 1
            If ItemSelected = 2 Then InsThkIndex = 2
            If ItemSelected = 3 Then InsThkIndex = 3
            If ItemSelected = 4 Then InsThkIndex = 4
            If ItemSelected = 5 Then InsThkIndex = 5
            If ItemSelected = 6 Then InsThkIndex = 6
            If ItemSelected = 7 Then InsThkIndex = 7
            If ItemSelected = 8 Then InsThkIndex = 8
            If ItemSelected = 9 Then InsThkIndex = 9
        End If

        If frmCyvibex.Btn2.ToolTipText = "Pipe 1 ASME Class" Then
            If ItemSelected = 1 Then ASMEClass = "150#"
            If ItemSelected = 2 Then ASMEClass = "300#"
            If ItemSelected = 3 Then ASMEClass = "400#"
            If ItemSelected = 4 Then ASMEClass = "600#"
            If ItemSelected = 5 Then ASMEClass = "900#"
            If ItemSelected = 6 Then ASMEClass = "1500#"
            If ItemSelected = 7 Then ASMEClass = "2500#"
        End If
        ' Both calls run after every branch, including when no category matched; SaveSettings
        ' comes first, after the assignment above has already been made.
        SaveSettings()
        Clicker()

    End Sub

End Module
