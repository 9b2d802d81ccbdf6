' Fills the module's shared settings variables with fixed starting values and saves them under a
' series of tab names, one group of tabs at a time. AddDefaultSettings works only by side effect
' on module-level state: it assigns globals such as MainSize, ASMEClass and Sch, sets ActiveTab to
' a name built from a four-letter prefix and a number, and calls SaveSettings for each number, so
' every save sees whatever the globals hold at that moment. The globals are never cleared between
' groups, so a value set in an earlier group stays in force for later groups that do not assign it
' again. After each group, ActiveTab is pointed at one tab of that group and SaveActiveSubSector
' is called.
Partial Module Module1
    ''' <summary>
    ''' Late-bound setting, assigned 2 only in the Flan group; nothing resets it afterwards, so
    ''' every later group is saved with that value still in place.
    ''' </summary>
    Public NominalWeightIndex As Object
    ''' <summary>
    ''' Late-bound setting, set to 1000 in the Psiz and Flan groups; groups in between, such as
    ''' Ptem, do not reassign it and keep the Psiz value.
    ''' </summary>
    Public Flowrate As Object

    ''' <summary>
    ''' Late-bound setting, given 0.06 in the Psiz, Ptem, Pwal and Flan groups; groups that skip it
    ''' are saved with the last of these assignments.
    ''' </summary>
    Public CorrosionAllowance As Object





#Region "Default Settings"

    ''' <summary>
    ''' Runs the groups in a fixed order, and that order matters: each group overwrites only some
    ''' globals, so moving a group changes what the untouched globals hold when its SaveSettings
    ''' calls run. For example, Span does not set AmbTemp, so it is saved with the 86 left by Fxly;
    ''' run first, it would see whatever the globals held before this call.
    ''' </summary>
    Sub AddDefaultSettings()
        ' Loop counter reused by every group; each For starts it again at 1, so no count carries
        ' from one group's loop into the next.
        Dim a As Integer


        '++++++++++++++++++++++++++++++++++++++++++++++

        'Assign default settings 2012.09.01

        '++++++++++++++++++++++++++++++++++++++++++++++

        MainSize = 18

        ' First group, Psiz, with MainSize 18 and SmallSize 6; the assignments from here down to
        ' Flowrate are the fullest set in the method and seed the globals that later groups leave
        ' alone.
        ASMEClass = "150#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        Material = "Carbon Steel"
        FullorEmpty = "Full"

        AmbTemp = 86
        DesTemp = 176
        Length = 2000
        DesignPressure = 100
        ' A Double literal assigned to an Object variable is stored boxed as a Double.
        CorrosionAllowance = 0.06
        MillTolerance = 12.5
        ' Fluid is assigned here and again only in the Flan group, so Ptem, Pwal, Fxly and every
        ' group up to Flan are saved with "Water" from this line.
        Fluid = "Water"
        Flowrate = 1000

        ' Str turns a non-negative number into text with a leading space, e.g. Str(1) is " 1", so
        ' Trim is needed to get "Psiz1" rather than "Psiz 1". With an upper bound of 1, only one
        ' tab is saved.
        For a = 1 To 1
            ActiveTab = "Psiz" & Trim(Str(a))

            SaveSettings()
        Next a
        ' The loop already leaves ActiveTab at "Psiz1" here; setting it explicitly keeps
        ' SaveActiveSubSector on the group's first tab whatever the loop's upper bound is.
        ActiveTab = "Psiz1"
        SaveActiveSubSector()

        '++++++++++++++++++++++++++++++++++++++++++++++


        'Assign default settings 2012.09.01
        MainSize = 18

        ' Ptem repeats the Psiz values but does not assign Fluid or Flowrate, so those two carry
        ' over unchanged from the block above.
        ASMEClass = "150#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        Material = "Carbon Steel"
        FullorEmpty = "Full"

        AmbTemp = 86
        DesTemp = 176
        Length = 2000
        DesignPressure = 100
        CorrosionAllowance = 0.06
        MillTolerance = 12.5

        For a = 1 To 1
            ActiveTab = "Ptem" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Ptem1"
        SaveActiveSubSector()

        '++++++++++++++++++++++++++++++++++++++++++++++


        'Assign default settings 2012.09.01
        MainSize = 18

        ' Pwal uses the same values as Ptem and saves them under one tab.
        ASMEClass = "150#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        Material = "Carbon Steel"
        FullorEmpty = "Full"

        AmbTemp = 86
        DesTemp = 176
        Length = 2000
        DesignPressure = 100
        CorrosionAllowance = 0.06
        MillTolerance = 12.5

        For a = 1 To 1
            ActiveTab = "Pwal" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Pwal1"
        SaveActiveSubSector()

        '++++++++++++++++++++++++++++++++++++++++++++++

        'Assign default settings 2012.08.30
        MainSize = 18

        ' Fxly keeps MainSize 18 but stops at Length; DesignPressure, CorrosionAllowance,
        ' MillTolerance, Fluid and Flowrate keep the values left by the blocks above.
        ASMEClass = "150#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        Material = "Carbon Steel"
        FullorEmpty = "Full"

        AmbTemp = 86
        DesTemp = 176
        Length = 2000


        ' Saves two tabs, Fxly1 and Fxly2, with identical values.
        For a = 1 To 2
            ActiveTab = "Fxly" & Trim(Str(a))

            SaveSettings()
        Next a
        ' Here the tab handed on to SaveActiveSubSector is the second one, Fxly2, which is also
        ' where the loop leaves ActiveTab; every other group names its first tab.
        ActiveTab = "Fxly2"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++


        'Assign default settings 2012.08.30
        MainSize = 16

        ' From this group on, MainSize is 16. Span sets Material and FullorEmpty but no
        ' temperatures or Length, so 86, 176 and 2000 from the earlier groups are saved with it.
        ASMEClass = "150#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        Material = "Carbon Steel"
        FullorEmpty = "Full"


        For a = 1 To 1
            ActiveTab = "Span" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Span1"
        SaveActiveSubSector()

        '++++++++++++++++++++++++++++++++++++++++++++++


        'Assign default settings 2012.08.24
        MainSize = 16

        ' From Comp onward, Material and FullorEmpty are not assigned either, so "Carbon Steel"
        ' and "Full" persist into every later group until Flan sets them again.
        ASMEClass = "150#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 1
            ActiveTab = "Comp" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Comp1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++
        'Assign default settings 2012.08.24
        MainSize = 16

        ASMEClass = "150#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Gpas saves four tabs, Gpas1 to Gpas4, all with identical values, because nothing inside
        ' the loop changes between iterations.
        For a = 1 To 4
            ActiveTab = "Gpas" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Gpas1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++

        'Assign default settings 2012.08.24
        MainSize = 16

        ASMEClass = "150#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Srre, Srrd and Srrc each save a single tab with the same values as Comp.
        For a = 1 To 1
            ActiveTab = "Srre" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Srre1"
        SaveActiveSubSector()

        '++++++++++++++++++++++++++++++++++++++++++++++

        'Assign default settings 2012.08.24
        MainSize = 16

        ASMEClass = "150#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 1
            ActiveTab = "Srrd" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Srrd1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++

        'Assign default settings 2012.08.24
        MainSize = 16

        ASMEClass = "150#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 1
            ActiveTab = "Srrc" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Srrc1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++

        'Assign default settings 2012.08.24
        MainSize = 16

        ASMEClass = "150#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Srrb saves three tabs and Srra below saves four; the Srr groups differ only by prefix
        ' and tab count.
        For a = 1 To 3
            ActiveTab = "Srrb" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Srrb1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++

        'Assign default settings 2012.08.24
        MainSize = 16

        ASMEClass = "150#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 4
            ActiveTab = "Srra" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Srra1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++


        MainSize = 16

        ' From the Nuts group on, ASMEClass becomes "300#" while ASMEClass2 stays "150#"; no later
        ' group changes ASMEClass back.
        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 2
            ActiveTab = "Nuts" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Nuts1"
        SaveActiveSubSector()

        '++++++++++++++++++++++++++++++++++++++++++++++


        MainSize = 16

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Twelve tabs, Wbpi1 to Wbpi12; Trim(Str(12)) gives "12", so names past 9 grow by one
        ' character while the prefix stays four letters.
        For a = 1 To 12
            ActiveTab = "Wbpi" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Wbpi1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++


        MainSize = 16

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Thirteen tabs, Wbol1 to Wbol13, the same values as Wbpi.
        For a = 1 To 13
            ActiveTab = "Wbol" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Wbol1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++


        MainSize = 16

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 1
            ActiveTab = "Piwt" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Piwt1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++


        MainSize = 16

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Vlsw and Vlsc below save five tabs each, and Vlbw and Blnu save four each, all with the
        ' same values.
        For a = 1 To 5
            ActiveTab = "Vlsw" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Vlsw1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++


        MainSize = 16

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 5
            ActiveTab = "Vlsc" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Vlsc1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++


        MainSize = 16

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 4
            ActiveTab = "Vlbw" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Vlbw1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++


        MainSize = 16

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 4
            ActiveTab = "Blnu" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Blnu1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++

        MainSize = 16

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Grtj, Gspr and Gflt each save three tabs with unchanged values.
        For a = 1 To 3
            ActiveTab = "Grtj" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Grtj1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++

        MainSize = 16

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 3
            ActiveTab = "Gspr" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Gspr1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++

        MainSize = 16

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 3
            ActiveTab = "Gflt" & Trim(Str(a))

            SaveSettings()

        Next a
        ActiveTab = "Gflt1"
        SaveActiveSubSector()

        '++++++++++++++++++++++++++++++++++++++++++++++


        'Assign default settings 2012.08.30
        MainSize = 16

        ' Flan restores the wider set of process values and adds ShapeIndex and
        ' NominalWeightIndex; no later group reassigns these two, so they stay set for all
        ' remaining groups.
        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        Material = "Carbon Steel"
        FullorEmpty = "Full"

        ' AmbTemp, DesTemp and Length are given as string literals here, whereas the early groups
        ' assign numbers; 20, 100 and 5000 replace 86, 176 and 2000 for Flan and every group after
        ' it.
        AmbTemp = "20"
        DesTemp = "100"
        Length = "5000"
        DesignPressure = 100
        CorrosionAllowance = 0.06
        MillTolerance = 12.5
        Fluid = "Water"
        Flowrate = 1000
        ShapeIndex = 2
        NominalWeightIndex = 2

        ' Seven tabs, with Sch chosen per iteration: Flan6 is saved with "10s" and the other six
        ' with "STD". The last iteration is a = 7, so Sch is back to "STD" when the loop ends.
        For a = 1 To 7
            If a = 6 Then
                Sch = "10s"
            Else
                Sch = "STD"
            End If

            ActiveTab = "Flan" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Flan1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++


        'Assign default settings 2012.08.30
        MainSize = 8

        ' MainSize 8 and SmallSize 4 apply from Flaa through Flbs.
        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 4

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Same per-tab Sch choice as Flan: Flaa6 gets "10s", while Flaa1 to Flaa5 and Flaa7 get
        ' "STD".
        For a = 1 To 7
            If a = 6 Then
                Sch = "10s"
            Else
                Sch = "STD"
            End If

            ActiveTab = "Flaa" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Flaa1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++


        'Assign default settings 2012.08.30
        MainSize = 8

        ASMEClass = "300#"
        Face = "RF"
        ' Each group resets Sch to "STD" at its start, so a value left by an earlier loop cannot
        ' reach the tabs saved below.
        Sch = "STD"

        SmallSize = 4

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 2
            ActiveTab = "Flap" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Flap1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++


        'Assign default settings 2012.08.30
        MainSize = 8

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 4

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Orif saves three tabs, Orif1 to Orif3.
        For a = 1 To 3
            ActiveTab = "Orif" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Orif1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++


        'Assign default settings 2012.08.30
        MainSize = 8

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 4

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 2
            ' Fl6b saves two tabs with the values shared by the Flaa-to-Flbs groups.
            ActiveTab = "Fl6b" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Fl6b1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++
        'Assign default settings 2012.08.24
        MainSize = 8

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 4

        Rating = "3000#"
        ' Flbx is the first group with APIRatingIndex 4; Flre below sets it back to 1, and Flco,
        ' Fldi, Flhb and Flbs set it to 4 again.
        APIRatingIndex = 4
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 2
            ActiveTab = "Flbx" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Flbx1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++

        'Assign default settings 2012.08.24
        MainSize = 8

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 4

        Rating = "3000#"
        ' Flre is the only group in this stretch that uses APIRatingIndex 1.
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 2
            ActiveTab = "Flre" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Flre1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++

        'Assign default settings 2012.08.24
        MainSize = 8

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 4

        Rating = "3000#"
        APIRatingIndex = 4
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 3
            ActiveTab = "Flco" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Flco1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++

        'Assign default settings 2012.08.24
        MainSize = 8

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 4

        Rating = "3000#"
        APIRatingIndex = 4
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Fldi saves five tabs, Fldi1 to Fldi5.
        For a = 1 To 5
            ActiveTab = "Fldi" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Fldi1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++

        MainSize = 8

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 4

        Rating = "3000#"
        APIRatingIndex = 4
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Flhb and Flbs below each save a single tab with APIRatingIndex 4.
        For a = 1 To 1
            ActiveTab = "Flhb" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Flhb1"
        SaveActiveSubSector()
        '++++++++++++++++++++++++++++++++++++++++++++++

        MainSize = 8

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 4

        Rating = "3000#"
        APIRatingIndex = 4
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 1
            ActiveTab = "Flbs" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Flbs1"
        SaveActiveSubSector()

        '++++++++++++++++++++++++++++++++++++++++++++++

        MainSize = 16

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        ' Ftbw pairs MainSize 16 with SmallSize 14, the only group whose SmallSize is that close
        ' to MainSize.
        SmallSize = 14

        Rating = "3000#"
        ' Resets APIRatingIndex to 1 after the value 4 left by Flbs.
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Eleven tabs; only Ftbw11 gets "10s". Because a = 11 is the last iteration, Sch is still
        ' "10s" when the loop ends, so the next group must set Sch itself.
        For a = 1 To 11
            If a = 11 Then
                Sch = "10s"
            Else
                Sch = "STD"
            End If

            ActiveTab = "Ftbw" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Ftbw1"
        SaveActiveSubSector()

        '++++++++++++++++++++++++++++++++++++++++++++++

        MainSize = 11

        ASMEClass = "300#"
        Face = "RF"
        ' This reset keeps the "10s" left by the Ftbw loop out of all 26 Ftsc tabs.
        Sch = "STD"

        SmallSize = 10

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Twenty-six tabs, Ftsc1 to Ftsc26, the largest group; MainSize 11 and SmallSize 10 apply
        ' here and to Ftsw.
        For a = 1 To 26
            ActiveTab = "Ftsc" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Ftsc1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++

        MainSize = 11

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 10

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        ' Fourteen tabs, Ftsw1 to Ftsw14, with the same values as Ftsc.
        For a = 1 To 14
            ActiveTab = "Ftsw" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Ftsw1"
        SaveActiveSubSector()

        '++++++++++++++++++++++++++++++++++++++++++++++


        MainSize = 16

        ' Vlfl returns to MainSize 16 and SmallSize 6 and saves eight tabs.
        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2

        For a = 1 To 8
            ActiveTab = "Vlfl" & Trim(Str(a))
            SaveSettings()
        Next a
        ActiveTab = "Vlfl1"
        SaveActiveSubSector()


        '++++++++++++++++++++++++++++++++++++++++++++++


        'Assign default settings 2012.08.30
        MainSize = 16

        ASMEClass = "300#"
        Face = "RF"
        Sch = "STD"

        SmallSize = 6

        Rating = "3000#"
        APIRatingIndex = 1
        DinClass = "40"

        Table = "D"

        ValveClass = "800#"

        PipeNominalBore = "6"

        PipeWallThk = "7.11"

        ASMEClass2 = "150#"

        InsThkIndex = 2
        InsThk2Index = 2
        ' Pipe is the last group. With a single tab, both the loop and the explicit assignment
        ' leave ActiveTab at "Pipe1" before SaveActiveSubSector, and the globals keep these final
        ' values when the method returns.
        For a = 1 To 1
            ActiveTab = "Pipe" & Trim(Str(a))

            SaveSettings()
        Next a
        ActiveTab = "Pipe1"
        SaveActiveSubSector()

    End Sub


#End Region

End Module
