' Routes the main form's menu, toolbar and drop-down clicks into shared form state and then into
' the form's refresh routines. Each menu tab handler stores a four-letter sub-sector code in
' ActiveSubSector, then calls LoadActiveSubSector, SaveActiveTab and Clicker in that order, so the
' code has to be set first. The Btn1 drop-down items pass their position through ItemSelected to
' Btn1Selected, and the Combo1 items pass their text through A to Combo1_Selected. The Btn2 to
' Btn6 handlers pick a data input form from the button's tooltip text, and for some from the start
' of ActiveTab, writing the field name to ActiveData before showing the form. Two toolbar buttons
' move ActiveTab to the next entry of TabArray or back to tab 1 of the current code.
Partial Public Class frmCyvibex
    Inherits System.Windows.Forms.Form

    '''''''''MENU TABS PIPING

    Private Sub PipeTab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PipeTab2.Click
        ' The two Ifs test opposite conditions, so exactly one runs. The Cyvibex edition only
        ' gets a message here; it never loads "Piwt" and never saves the tab.
        If AppName = "Cyvibex" Then
            ' Closing the default instance first means a click while the message is already open
            ' builds a fresh form on Show, created after the shared title and text below have been
            ' set, instead of reusing the old one.
            frmYesNo.Close()
            frmYesNoTitle = "Pipe by Wall Thickness"
            frmYesNoText = "For Pipe by Wall Thickness, Please use Cyvibex-Plus."
            frmYesNo.Show()

        End If

        If AppName <> "Cyvibex" Then
            ' The code is stored before LoadActiveSubSector runs because neither that call nor
            ' SaveActiveTab takes an argument, so ActiveSubSector is the only input shown here
            ' that tells them which sub-sector to use.
            ActiveSubSector = "Piwt"
            LoadActiveSubSector()
            SaveActiveTab()
            ' Clicker comes last, after the tab has been saved; every tab handler and both
            ' tab-moving toolbar buttons in this file keep that order.
            Clicker()
        End If
    End Sub

    '''''''''MENU TABS VALVES&FLANGES
    Private Sub ValveTab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValveTab1.Click
        ' Same load, save and Clicker sequence as the pipe tab but with no edition check, so every
        ' edition can open Vlfl.
        ActiveSubSector = "Vlfl"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub FittingTab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FittingTab2.Click
        ActiveSubSector = "Ftsc"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' Empty handler: a change to the menu strip's padding triggers nothing here.
    ''' </summary>
    Private Sub MenuStrip1_PaddingChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuStrip1.PaddingChanged

    End Sub

    '''''''''MENU TABS FLANGES
    Private Sub FlangeTab4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlangeTab4.Click
        ActiveSubSector = "Orif"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' Although it is named FlangeTab5_Click, this handler is attached to FlangeTab7.Click, so
    ''' clicking FlangeTab7 selects Flre.
    ''' </summary>
    Private Sub FlangeTab5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlangeTab7.Click
        ActiveSubSector = "Flre"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
    ''' <summary>
    ''' Although it is named FlangeTab7_Click, this handler is attached to FlangeTab5.Click, so
    ''' clicking FlangeTab5 selects Fl6b; go by the Handles clause when tracing a control to its
    ''' code.
    ''' </summary>
    Private Sub FlangeTab7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlangeTab5.Click
        ActiveSubSector = "Fl6b"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub FlangeTab6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlangeTab6.Click
        ActiveSubSector = "Flbx"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub FlangeTab8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlangeTab8.Click
        ActiveSubSector = "Flco"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub FlangeTab9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlangeTab9.Click
        ActiveSubSector = "Fldi"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub FlangeTab10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlangeTab10.Click
        ActiveSubSector = "Flhb"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
    Private Sub FlangeTab11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlangeTab11.Click
        ActiveSubSector = "Flbs"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
    ''' <summary>
    ''' The three gasket tabs differ only in the code they store: Gflt, Gspr and Grtj.
    ''' </summary>
    Private Sub GasketTab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GasketTab1.Click
        ActiveSubSector = "Gflt"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub


    Private Sub GasketTab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GasketTab2.Click
        ActiveSubSector = "Gspr"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub


    Private Sub GasketTab3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GasketTab3.Click
        ActiveSubSector = "Grtj"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub mnuLineBlanks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLineBlanks.Click
        ActiveSubSector = "Blnu"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' The valve tabs follow the same pattern, with Vlfl, Vlbw and Vlsc for ValveTab1 to ValveTab3.
    ''' </summary>
    Private Sub ValveTab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValveTab2.Click
        ActiveSubSector = "Vlbw"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub ValveTab3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValveTab3.Click
        ActiveSubSector = "Vlsc"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' The two welded branch tabs store Wbol and Wbpi and otherwise match the other tab handlers.
    ''' </summary>
    Private Sub WeldedBranchTab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeldedBranchTab1.Click
        ActiveSubSector = "Wbol"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub WeldedBranchTab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeldedBranchTab2.Click
        ActiveSubSector = "Wbpi"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub mnuNuts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNuts.Click
        ActiveSubSector = "Nuts"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub


    ''' <summary>
    ''' Empty handler: clicking this status label does nothing.
    ''' </summary>
    Private Sub ToolStripStatusLabel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel4.Click

    End Sub


    ''' <summary>
    ''' This has no Handles clause, so it runs only if attached with AddHandler; it stores the same
    ''' Stus code as the US structural steel item further down.
    ''' </summary>
    Private Sub SteelSectionsTab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ActiveSubSector = "Stus"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' The Strainers menu itself does nothing on click; its five items, StrainersTab1 to
    ''' StrainersTab5, store Srra to Srre.
    ''' </summary>
    Private Sub mnuStrainers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStrainers.Click

    End Sub
    Private Sub StrainersTab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrainersTab1.Click 'Srra
        ActiveSubSector = "Srra"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
    Private Sub StrainersTab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrainersTab2.Click 'Srrb
        ActiveSubSector = "Srrb"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
    Private Sub StrainersTab3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrainersTab3.Click 'Srrc
        ActiveSubSector = "Srrc"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
    Private Sub StrainersTab4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrainersTab4.Click 'Srrd
        ActiveSubSector = "Srrd"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
    Private Sub StrainersTab5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrainersTab5.Click 'Srre
        ActiveSubSector = "Srre"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub mnuSpacing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSpacing.Click
        ActiveSubSector = "Gpas"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' The tooltip text decides which value the button edits; if the button shows a drop-down
    ''' arrow, or has any other tooltip, the click does nothing. ActiveData is assigned before Close
    ''' and Show, so it already holds the field name when the form opens. Like Btn3 to Btn6, this
    ''' handler has no Handles clause.
    ''' </summary>
    Private Sub Btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Btn2.ShowDropDownArrow = False And Btn2.ToolTipText = "Design Temperature" Then
            ActiveData = "Design Temperature"
            frmDataInput_Ptem.Close()
            frmDataInput_Ptem.Show()
        End If

    End Sub

    ''' <summary>
    ''' The three tests are independent, but a tooltip can equal only one string, so at most one
    ''' form opens per click. "Ambient Temperature" also needs ActiveTab to start with Fxly; on any
    ''' other tab that tooltip opens nothing.
    ''' </summary>
    Private Sub Btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ActiveTab.StartsWith("Fxly") = True And Btn3.ShowDropDownArrow = False And Btn3.ToolTipText = "Ambient Temperature" Then
            ActiveData = "Ambient Temperature"
            frmDataInput_Fxly.Close()
            frmDataInput_Fxly.Show()
        End If
        If Btn3.ShowDropDownArrow = False And Btn3.ToolTipText = "Design Pressure" Then
            ActiveData = "Design Pressure"
            frmDataInput_Pwal.Close()
            frmDataInput_Pwal.Show()
        End If
        If Btn3.ShowDropDownArrow = False And Btn3.ToolTipText = "Flow Rate" Then
            ActiveData = "Flow Rate"
            frmDataInput_Psiz.Close()
            frmDataInput_Psiz.Show()
        End If

    End Sub

    ''' <summary>
    ''' Both the Pwal and Fxly input forms are closed up front, so a click that matches no branch
    ''' still leaves neither of them open. "Design Temperature" picks its form from the tab prefix:
    ''' with ActiveTab "Pwal2" the Pwal form opens, with "Fxly2" the Fxly form opens, and with any
    ''' other prefix no form opens.
    ''' </summary>
    Private Sub Btn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmDataInput_Pwal.Close()
        frmDataInput_Fxly.Close()
        If ActiveTab.StartsWith("Fxly") = True And Btn4.ShowDropDownArrow = False And Btn4.ToolTipText = "Ambient Temperature" Then
            ActiveData = "Ambient Temperature"
            frmDataInput_Fxly.Show()
        End If
        If ActiveTab.StartsWith("Fxly") = True And Btn4.ShowDropDownArrow = False And Btn4.ToolTipText = "Design Temperature" Then
            ActiveData = "Design Temperature"
            frmDataInput_Fxly.Close()
            frmDataInput_Fxly.Show()
        End If
        If ActiveTab.StartsWith("Pwal") = True And Btn4.ShowDropDownArrow = False And Btn4.ToolTipText = "Design Temperature" Then
            ActiveData = "Design Temperature"
            frmDataInput_Pwal.Close()
            frmDataInput_Pwal.Show()
        End If

    End Sub

    ''' <summary>
    ''' Unlike Btn4, here "Design Temperature" opens the Fxly form whatever the tab. The two
    ''' distance values go into ActiveData without spaces, as DistanceBetweenAnchors and
    ''' DistanceToAnchor, while their tooltips have spaces, so ActiveData does not always equal the
    ''' tooltip text.
    ''' </summary>
    Private Sub Btn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmDataInput_Pwal.Close()
        If Btn5.ShowDropDownArrow = False And Btn5.ToolTipText = "Distance Between Anchors" Then
            ActiveData = "DistanceBetweenAnchors"
            frmDataInput_Fxly.Close()
            frmDataInput_Fxly.Show()
        End If
        If Btn5.ShowDropDownArrow = False And Btn5.ToolTipText = "Distance To Anchor" Then
            ActiveData = "DistanceToAnchor"
            frmDataInput_Fxly.Close()
            frmDataInput_Fxly.Show()
        End If
        If Btn5.ShowDropDownArrow = False And Btn5.ToolTipText = "Corrosion Allowance" Then
            ActiveData = "Corrosion Allowance"
            frmDataInput_Pwal.Close()
            frmDataInput_Pwal.Show()
        End If
        If Btn5.ShowDropDownArrow = False And Btn5.ToolTipText = "Design Temperature" Then
            ActiveData = "Design Temperature"
            frmDataInput_Fxly.Close()
            frmDataInput_Fxly.Show()
        End If

    End Sub

    ''' <summary>
    ''' The Pwal form is closed first, then the tooltip decides: Mill Tolerance reopens the Pwal
    ''' form, and either distance opens the Fxly form, with the same joined ActiveData names that
    ''' Btn5 uses.
    ''' </summary>
    Private Sub Btn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmDataInput_Pwal.Close()
        If Btn6.ShowDropDownArrow = False And Btn6.ToolTipText = "Mill Tolerance" Then
            ActiveData = "Mill Tolerance"
            frmDataInput_Pwal.Close()
            frmDataInput_Pwal.Show()
        End If
        If Btn6.ShowDropDownArrow = False And Btn6.ToolTipText = "Distance To Anchor" Then
            ActiveData = "DistanceToAnchor"
            frmDataInput_Fxly.Close()
            frmDataInput_Fxly.Show()
        End If
        If Btn6.ShowDropDownArrow = False And Btn6.ToolTipText = "Distance Between Anchors" Then
            ActiveData = "DistanceBetweenAnchors"
            frmDataInput_Fxly.Close()
            frmDataInput_Fxly.Show()
        End If

    End Sub

    Private Sub mnuASMEComposite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuASMEComposite.Click
        ActiveSubSector = "Comp"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
    Private Sub mnuSafeSpans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSafeSpans.Click
        ActiveSubSector = "Span"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' Fxly is the same prefix that Btn3 and Btn4 test at the start of ActiveTab.
    ''' </summary>
    Private Sub mnuPipeFlexibility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPipeFlexibility.Click
        ActiveSubSector = "Fxly"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' Unlike the input forms, frmConfigs is not closed first, so an instance that is already open
    ''' is reused rather than rebuilt. This handler has no Handles clause.
    ''' </summary>
    Private Sub ToolStripDropDownButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmConfigs.Show()
    End Sub


    ''' <summary>
    ''' Pwal is the prefix Btn4 tests before routing Design Temperature to frmDataInput_Pwal.
    ''' </summary>
    Private Sub mnuWallThicknesCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWallThicknesCalculator.Click
        ActiveSubSector = "Pwal"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' Ptem shares its code with frmDataInput_Ptem, the form Btn2 opens for Design Temperature.
    ''' </summary>
    Private Sub mnuFlangeSafePressure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFlangeSafePressure.Click
        ActiveSubSector = "Ptem"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' Psiz shares its code with frmDataInput_Psiz, the form Btn3 opens for Flow Rate.
    ''' </summary>
    Private Sub mnuPipeSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPipeSize.Click
        ActiveSubSector = "Psiz"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' Empty handler with no Handles clause; the steel section items below do the work.
    ''' </summary>
    Private Sub SteelSectionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' All six mouse-enter handlers only call AllBtnsWhite, so hovering over any of Btn1 to Btn6
    ''' runs the same reset. None has a Handles clause.
    ''' </summary>
    Private Sub Btn2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllBtnsWhite()
    End Sub

    Private Sub Btn1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllBtnsWhite()
    End Sub

    Private Sub Btn3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllBtnsWhite()
    End Sub

    Private Sub Btn4_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllBtnsWhite()
    End Sub

    Private Sub Btn5_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllBtnsWhite()
    End Sub

    Private Sub Btn6_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllBtnsWhite()
    End Sub


    Private Sub USAStructuralSteelSectionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ActiveSubSector = "Stus"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' MsgBox is modal, so loading Steu waits until the user dismisses the note, while
    ''' ActiveSubSector already holds the new code.
    ''' </summary>
    Private Sub EuropeanStructuralSteelSectionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ActiveSubSector = "Steu"
        MsgBox("Data for European Steel Sections is kg/m system only")
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' Same order as the European item: the code is set, the modal note is shown, and only then is
    ''' Stuk loaded and saved.
    ''' </summary>
    Private Sub UKStructuralSteelSectionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ActiveSubSector = "Stuk"
        MsgBox("Data for UK Steel Sections is kg/m system only")
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    ''' <summary>
    ''' Clicking the Btn1 button itself does nothing; each of its drop-down items does the work.
    ''' </summary>
    Private Sub Btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1.Click

    End Sub

    ''' <summary>
    ''' Each Btn1_n item stores its own number n, from 1 to 44, in ItemSelected before calling
    ''' Btn1Selected. That method takes no argument, so this field is how the choice reaches it; for
    ''' example, Btn1_7 sets 7.
    ''' </summary>
    Private Sub Btn1_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_1.Click
        ItemSelected = 1
        Btn1Selected()
    End Sub
    Private Sub Btn1_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_2.Click
        ItemSelected = 2
        Btn1Selected()
    End Sub

    Private Sub Btn1_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_3.Click
        ItemSelected = 3
        Btn1Selected()
    End Sub

    Private Sub Btn1_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_4.Click
        ItemSelected = 4
        Btn1Selected()
    End Sub
    Private Sub Btn1_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_5.Click
        ItemSelected = 5
        Btn1Selected()
    End Sub

    Private Sub Btn1_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_6.Click
        ItemSelected = 6
        Btn1Selected()
    End Sub
    Private Sub Btn1_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_7.Click
        ItemSelected = 7
        Btn1Selected()
    End Sub

    Private Sub Btn1_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_8.Click
        ItemSelected = 8
        Btn1Selected()
    End Sub

    Private Sub Btn1_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_9.Click
        ItemSelected = 9
        Btn1Selected()
    End Sub

    Private Sub Btn1_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_10.Click
        ItemSelected = 10
        Btn1Selected()
    End Sub

    Private Sub Btn1_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_11.Click
        ItemSelected = 11
        Btn1Selected()
    End Sub

    Private Sub Btn1_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_12.Click
        ItemSelected = 12
        Btn1Selected()
    End Sub

    Private Sub Btn1_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_13.Click
        ItemSelected = 13
        Btn1Selected()
    End Sub

    Private Sub Btn1_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_14.Click
        ItemSelected = 14
        Btn1Selected()
    End Sub

    Private Sub Btn1_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_15.Click
        ItemSelected = 15
        Btn1Selected()
    End Sub

    Private Sub Btn1_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_16.Click
        ItemSelected = 16
        Btn1Selected()
    End Sub

    Private Sub Btn1_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_17.Click
        ItemSelected = 17
        Btn1Selected()
    End Sub

    Private Sub Btn1_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_18.Click
        ItemSelected = 18
        Btn1Selected()
    End Sub

    Private Sub Btn1_19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_19.Click
        ItemSelected = 19
        Btn1Selected()
    End Sub

    Private Sub Btn1_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_20.Click
        ItemSelected = 20
        Btn1Selected()
    End Sub

    Private Sub Btn1_21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_21.Click
        ItemSelected = 21
        Btn1Selected()
    End Sub

    Private Sub Btn1_22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_22.Click
        ItemSelected = 22
        Btn1Selected()
    End Sub

    Private Sub Btn1_23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_23.Click
        ItemSelected = 23
        Btn1Selected()
    End Sub

    Private Sub Btn1_24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_24.Click
        ItemSelected = 24
        Btn1Selected()
    End Sub

    Private Sub Btn1_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_25.Click
        ItemSelected = 25
        Btn1Selected()
    End Sub

    Private Sub Btn1_26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_26.Click
        ItemSelected = 26
        Btn1Selected()
    End Sub

    Private Sub Btn1_27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_27.Click
        ItemSelected = 27
        Btn1Selected()
    End Sub

    Private Sub Btn1_28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_28.Click
        ItemSelected = 28
        Btn1Selected()
    End Sub

    Private Sub Btn1_29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_29.Click
        ItemSelected = 29
        Btn1Selected()
    End Sub

    Private Sub Btn1_30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_30.Click
        ItemSelected = 30
        Btn1Selected()
    End Sub

    Private Sub Btn1_31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_31.Click
        ItemSelected = 31
        Btn1Selected()
    End Sub

    Private Sub Btn1_32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_32.Click
        ItemSelected = 32
        Btn1Selected()
    End Sub

    Private Sub Btn1_33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_33.Click
        ItemSelected = 33
        Btn1Selected()
    End Sub

    Private Sub Btn1_34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_34.Click
        ItemSelected = 34
        Btn1Selected()
    End Sub

    Private Sub Btn1_35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_35.Click
        ItemSelected = 35
        Btn1Selected()
    End Sub

    Private Sub Btn1_36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_36.Click
        ItemSelected = 36
        Btn1Selected()
    End Sub

    Private Sub Btn1_37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_37.Click
        ItemSelected = 37
        Btn1Selected()
    End Sub

    Private Sub Btn1_38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_38.Click
        ItemSelected = 38
        Btn1Selected()
    End Sub

    Private Sub Btn1_39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_39.Click
        ItemSelected = 39
        Btn1Selected()
    End Sub
    Private Sub Btn1_40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_40.Click
        ItemSelected = 40
        Btn1Selected()
    End Sub

    Private Sub Btn1_41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_41.Click
        ItemSelected = 41
        Btn1Selected()
    End Sub

    Private Sub Btn1_42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_42.Click
        ItemSelected = 42
        Btn1Selected()
    End Sub

    Private Sub Btn1_43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_43.Click
        ItemSelected = 43
        Btn1Selected()
    End Sub

    Private Sub Btn1_44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1_44.Click
        ' Every item through Btn1_44 sets the number that matches the suffix of its control name.
        ItemSelected = 44
        Btn1Selected()
    End Sub

    ''' <summary>
    ''' Steps forward one tab. TabbCount is raised only while it is below TabbQty, so with TabbCount
    ''' 2 and TabbQty 3 it becomes 3 and ActiveTab becomes TabArray(3); at 3 the click does nothing.
    ''' The highest TabArray index read is therefore TabbQty.
    ''' </summary>
    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If TabbCount < TabbQty Then
            TabbCount = TabbCount + 1
            ActiveTab = TabArray(TabbCount)
            ' The new tab is saved before WhiteBlock, the Combo1 colour reset and Clicker, the
            ' same save-then-refresh order the menu tab handlers use.
            Call SaveActiveTab()
            Call WhiteBlock()
            Combo1.ForeColor = Color.White
            Call Clicker()
        End If
    End Sub


    ''' <summary>
    ''' Empty handler: opening the Combo1 drop-down does nothing; only its items act.
    ''' </summary>
    Private Sub Combo1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1.Click
    End Sub

    ''' <summary>
    ''' The item text goes into the shared field A because Combo1_Selected takes no argument, so A
    ''' must be set before the call. Combo1's text colour is reset to white on every pick.
    ''' </summary>
    Private Sub Combo1_Tab1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab1.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab1.Text
        Combo1_Selected()


    End Sub

    Private Sub Combo1_Tab2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab2.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab2.Text
        Combo1_Selected()


    End Sub

    Private Sub Combo1_Tab3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab3.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab3.Text
        Combo1_Selected()


    End Sub

    Private Sub Combo1_Tab4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab4.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab4.Text
        Combo1_Selected()


    End Sub

    Private Sub Combo1_Tab5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab5.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab5.Text
        Combo1_Selected()


    End Sub

    Private Sub Combo1_Tab6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab6.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab6.Text
        Combo1_Selected()


    End Sub

    Private Sub Combo1_Tab7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab7.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab7.Text
        Combo1_Selected()


    End Sub

    Private Sub Combo1_Tab8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab8.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab8.Text
        Combo1_Selected()


    End Sub

    Private Sub Combo1_Tab9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab9.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab9.Text
        Combo1_Selected()


    End Sub

    Private Sub Combo1_Tab10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab10.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab10.Text
        Combo1_Selected()


    End Sub

    ''' <summary>
    ''' Combo1_Tab1 to Combo1_Tab26 are identical except for the item whose text they copy into A.
    ''' </summary>
    Private Sub Combo1_Tab11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab11.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab11.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab12_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab12.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab12.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab13.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab13.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab14.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab14.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab15.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab15.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab16.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab16.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab17_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab17.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab17.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab18_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab18.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab18.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab19_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab19.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab19.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab20_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab20.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab20.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab21_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab21.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab21.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab22_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab22.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab22.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab23_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab23.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab23.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab24_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab24.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab24.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab25_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab25.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab25.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab26_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1_Tab26.Click
        Combo1.ForeColor = Color.White
        A = Combo1_Tab26.Text
        Combo1_Selected()
    End Sub

    ''' <summary>
    ''' Returns to tab 1 of the current sub-sector by keeping the first four characters of ActiveTab
    ''' and appending "1", so "Pwal3" becomes "Pwal1". A shorter value keeps what it has, so "Ab"
    ''' becomes "Ab1", and Trim drops spaces from the kept part, so "Ab  x" also gives "Ab1".
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ActiveTab = Trim(Mid(ActiveTab, 1, 4)) & "1"
        Call SaveActiveTab()
        Call WhiteBlock()
        ' After the tab is reset, it runs the same save, WhiteBlock, colour and Clicker sequence
        ' as the next-tab button.
        Combo1.ForeColor = Color.White
        Call Clicker()
    End Sub


End Class
