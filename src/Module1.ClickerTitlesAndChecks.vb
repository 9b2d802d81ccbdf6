' Runs the shared steps each time a tab is opened. Clicker adds the tab to the saved tab list if
' it is not there yet, and sets two menu items from the tab's position in that list. It then
' refreshes settings, the title and the check marks, and calls the one routine whose name equals
' ActiveTab. GetTitle reads the search table, loading it first if it is empty. It sets the title
' fields and fills TabArray, TitleArray and the Tab picker with every tab that shares ActiveTab's
' first four characters. AddChecks reads those arrays, so it must run after GetTitle for the same
' ActiveTab. All three share module-level state, such as ActiveTab, TablistIndex and
' TitleArrayQty, and the controls of frmCyvibex.
Partial Module Module1
    ''' <summary>
    ''' The order inside matters: the tab list is updated before the menu items read TablistIndex,
    ''' and GetTitle fills the arrays that AddChecks reads. Both run before the tab routine, so that
    ''' routine sees the fresh title and button state.
    ''' </summary>
    Sub Clicker() 'Sections that should be done the same for all tab clicks
        LoadTabList()
        ' A linear search of entries 1 to TabListQty decides whether ActiveTab is already listed.
        ' When TabListQty is 0 the loop body never runs, so the tab counts as new.
        OnTabList = False
        For n As Integer = 1 To TabListQty
            If TabListTab(n) = ActiveTab Then
                OnTabList = True
            End If
        Next
        ' A new tab is appended and becomes the current position. For example, with TabListQty 3
        ' and an unlisted ActiveTab, it becomes entry 4 and TablistIndex becomes 4. A tab that is
        ' already listed is not added twice, and TablistIndex is left as it was.
        If OnTabList = False Then
            TabListQty = TabListQty + 1
            TablistIndex = TabListQty
            TabListTab(TabListQty) = ActiveTab
            ' Both the list and the index are saved, so the stored copy matches the new entry.
            SaveTablist()
            SaveTabListIndex()
        End If
        ' Both items are enabled first and then disabled by position. At the last entry, item 1
        ' goes off; at entry 1, item 2 goes off. With a single entry, index 1 equals TabListQty 1,
        ' so both end up disabled.
        frmCyvibex.ToolStripMenuItem1.Enabled = True
        frmCyvibex.ToolStripMenuItem2.Enabled = True
        If TablistIndex = TabListQty Then
            frmCyvibex.ToolStripMenuItem1.Enabled = False
        End If
        If TablistIndex = 1 Then
            frmCyvibex.ToolStripMenuItem2.Enabled = False
        End If
        ' GetTitle must come before AddChecks, because AddChecks reads the TabArray and
        ' TitleArrayQty that GetTitle has just rebuilt.
        LoadSettings()
        GetTitle()
        AddChecks()
        DesigClassFaceSchRatingEtc()
        ' Shows the current position in the tab list as text in the tool strip box.
        frmCyvibex.ToolStripTextBox3.Text = (TablistIndex)
        ' Each test is a separate If rather than an ElseIf, so every comparison is evaluated. The
        ' names are distinct, so at most one routine runs. An ActiveTab that matches none of them
        ' runs no tab routine, though the shared steps above have already run.
        If ActiveTab = "Psiz1" Then
            Psiz1()
        End If
        If ActiveTab = "Ptem1" Then
            Ptem1()
        End If
        If ActiveTab = "Pwal1" Then
            Pwal1()
        End If
        If ActiveTab = "Fxly1" Then
            Fxly1()
        End If
        If ActiveTab = "Fxly2" Then
            Fxly2()
        End If
        If ActiveTab = "Span1" Then
            Span1()
        End If
        If ActiveTab = "Comp1" Then
            Comp1()
        End If
        If ActiveTab = "Gpas1" Then
            Gpas1()
        End If
        If ActiveTab = "Gpas2" Then
            Gpas2()
        End If
        If ActiveTab = "Gpas3" Then
            Gpas3()
        End If
        If ActiveTab = "Gpas4" Then
            Gpas4()
        End If
        If ActiveTab = "Srre1" Then
            Srre1()
        End If
        If ActiveTab = "Srrd1" Then
            Srrd1()
        End If
        If ActiveTab = "Srrc1" Then
            Srrc1()
        End If
        If ActiveTab = "Srrb1" Then
            Srrb1()
        End If
        If ActiveTab = "Srrb2" Then
            Srrb2()
        End If
        If ActiveTab = "Srrb3" Then
            Srrb3()
        End If
        If ActiveTab = "Srra1" Then
            Srra1()
        End If
        If ActiveTab = "Srra2" Then
            Srra2()
        End If
        If ActiveTab = "Srra3" Then
            Srra3()
        End If
        If ActiveTab = "Srra4" Then
            Srra4()
        End If
        ' The caption is built from ActivityTitle, which GetTitle set. Routines dispatched above
        ' this line run before the caption is set, and those below run after it.
        frmCyvibex.Text = (AppName & " " & ShortVersionNumber & " " & ActivityTitle)
        If ActiveTab = "Nuts1" Then
            Nuts1()
        End If
        If ActiveTab = "Nuts2" Then
            Nuts2()
        End If
        If ActiveTab = "Wbpi1" Then
            Wbpi1()
        End If
        If ActiveTab = "Wbpi2" Then
            Wbpi2()
        End If
        If ActiveTab = "Wbpi3" Then
            Wbpi3()
        End If
        If ActiveTab = "Wbpi4" Then
            Wbpi4()
        End If
        If ActiveTab = "Wbpi5" Then
            Wbpi5()
        End If
        If ActiveTab = "Wbpi6" Then
            Wbpi6()
        End If
        If ActiveTab = "Wbpi7" Then
            Wbpi7()
        End If
        If ActiveTab = "Wbpi8" Then
            Wbpi8()
        End If
        If ActiveTab = "Wbpi9" Then
            Wbpi9()
        End If
        If ActiveTab = "Wbpi10" Then
            Wbpi10()
        End If
        If ActiveTab = "Wbpi11" Then
            Wbpi11()
        End If
        If ActiveTab = "Wbpi12" Then
            Wbpi12()
        End If
        If ActiveTab = "Wbol1" Then
            Wbol1()
        End If
        If ActiveTab = "Wbol2" Then
            Wbol2()
        End If
        If ActiveTab = "Wbol3" Then
            Wbol3()
        End If
        If ActiveTab = "Wbol4" Then
            Wbol4()
        End If
        If ActiveTab = "Wbol5" Then
            Wbol5()
        End If
        If ActiveTab = "Wbol6" Then
            Wbol6()
        End If
        If ActiveTab = "Wbol7" Then
            Wbol7()
        End If
        If ActiveTab = "Wbol8" Then
            Wbol8()
        End If
        If ActiveTab = "Wbol9" Then
            Wbol9()
        End If
        If ActiveTab = "Wbol10" Then
            Wbol10()
        End If
        If ActiveTab = "Wbol11" Then
            Wbol11()
        End If
        If ActiveTab = "Wbol12" Then
            Wbol12()
        End If
        If ActiveTab = "Wbol13" Then
            Wbol13()
        End If
        If ActiveTab = "Piwt1" Then
            Piwt1()
        End If
        If ActiveTab = "Vlsw1" Then
            Vlsw1()
        End If
        If ActiveTab = "Vlsw2" Then
            Vlsw2()
        End If
        If ActiveTab = "Vlsw3" Then
            Vlsw3()
        End If
        If ActiveTab = "Vlsw4" Then
            Vlsw4()
        End If
        If ActiveTab = "Vlsw5" Then
            Vlsw5()
        End If
        If ActiveTab = "Vlsc1" Then
            Vlsc1()
        End If
        If ActiveTab = "Vlsc2" Then
            Vlsc2()
        End If
        If ActiveTab = "Vlsc3" Then
            Vlsc3()
        End If
        If ActiveTab = "Vlsc4" Then
            Vlsc4()
        End If
        If ActiveTab = "Vlsc5" Then
            Vlsc5()
        End If
        If ActiveTab = "Vlbw1" Then
            Vlbw1()
        End If
        If ActiveTab = "Vlbw2" Then
            Vlbw2()
        End If
        If ActiveTab = "Vlbw3" Then
            Vlbw3()
        End If
        If ActiveTab = "Vlbw4" Then
            Vlbw4()
        End If
        If ActiveTab = "Blnu1" Then
            Blnu1()
        End If
        If ActiveTab = "Blnu2" Then
            Blnu2()
        End If
        If ActiveTab = "Blnu3" Then
            Blnu3()
        End If
        If ActiveTab = "Blnu4" Then
            Blnu4()
        End If
        If ActiveTab = "Grtj1" Then
            Grtj1()
        End If
        If ActiveTab = "Grtj2" Then
            Grtj2()
        End If
        If ActiveTab = "Grtj3" Then
            Grtj3()
        End If
        If ActiveTab = "Gspr1" Then
            Gspr1()
        End If
        If ActiveTab = "Gspr2" Then
            Gspr2()
        End If
        If ActiveTab = "Gspr3" Then
            Gspr3()
        End If
        If ActiveTab = "Gflt1" Then
            Gflt1()
        End If
        If ActiveTab = "Gflt2" Then
            Gflt2()
        End If
        If ActiveTab = "Gflt3" Then
            Gflt3()
        End If
        If ActiveTab = "Flan1" Then
            Flan1()
        End If
        If ActiveTab = "Flan2" Then
            Flan2()
        End If
        If ActiveTab = "Flan3" Then
            Flan3()
        End If
        If ActiveTab = "Flan4" Then
            Flan4()
        End If
        If ActiveTab = "Flan5" Then
            Flan5()
        End If
        If ActiveTab = "Flan6" Then
            Flan6()
        End If
        If ActiveTab = "Flan7" Then
            Flan7()
        End If
        If ActiveTab = "Flaa1" Then
            Flaa1()
        End If
        If ActiveTab = "Flaa2" Then
            Flaa2()
        End If
        If ActiveTab = "Flap1" Then
            Flap1()
        End If
        If ActiveTab = "Flap2" Then
            Flap2()
        End If
        If ActiveTab = "Orif1" Then
            Orif1()
        End If
        If ActiveTab = "Orif2" Then
            Orif2()
        End If
        If ActiveTab = "Orif3" Then
            Orif3()
        End If
        If ActiveTab = "Fl6b1" Then
            Fl6b1()
        End If
        If ActiveTab = "Fl6b2" Then
            Fl6b2()
        End If
        If ActiveTab = "Flbx1" Then
            Flbx1()
        End If
        If ActiveTab = "Flbx2" Then
            Flbx2()
        End If


        If ActiveTab = "Flre1" Then
            Flre1()
        End If
        If ActiveTab = "Flre2" Then
            Flre2()
        End If
        If ActiveTab = "Flco1" Then
            Flco1()
        End If

        If ActiveTab = "Flco2" Then
            Flco2()
        End If
        If ActiveTab = "Flco3" Then
            Flco3()
        End If
        If ActiveTab = "Fldi1" Then
            Fldi1()
        End If
        If ActiveTab = "Fldi2" Then
            Fldi2()
        End If
        If ActiveTab = "Fldi3" Then
            Fldi3()
        End If
        If ActiveTab = "Fldi4" Then
            Fldi4()
        End If
        If ActiveTab = "Fldi5" Then
            Fldi5()
        End If
        If ActiveTab = "Flhb1" Then
            Flhb1()
        End If
        If ActiveTab = "Flbs1" Then
            Flbs1()
        End If
        If ActiveTab = "Ftbw1" Then
            Ftbw1()
        End If
        If ActiveTab = "Ftbw2" Then
            Ftbw2()
        End If
        If ActiveTab = "Ftbw3" Then
            Ftbw3()
        End If
        If ActiveTab = "Ftbw4" Then
            Ftbw4()
        End If
        If ActiveTab = "Ftbw5" Then
            Ftbw5()
        End If
        If ActiveTab = "Ftbw6" Then
            Ftbw6()
        End If
        If ActiveTab = "Ftbw7" Then
            Ftbw7()
        End If
        If ActiveTab = "Ftbw8" Then
            Ftbw8()
        End If
        If ActiveTab = "Ftbw9" Then
            Ftbw9()
        End If
        If ActiveTab = "Ftbw10" Then
            Ftbw10()
        End If
        If ActiveTab = "Ftbw11" Then
            Ftbw11()
        End If
        If ActiveTab = "Ftsc1" Then
            Ftsc1()
        End If
        If ActiveTab = "Ftsc2" Then
            Ftsc2()
        End If
        If ActiveTab = "Ftsc3" Then
            Ftsc3()
        End If
        If ActiveTab = "Ftsc4" Then
            Ftsc4()
        End If
        If ActiveTab = "Ftsc5" Then
            Ftsc5()
        End If
        If ActiveTab = "Ftsc6" Then
            Ftsc6()
        End If
        If ActiveTab = "Ftsc7" Then
            Ftsc7()
        End If
        If ActiveTab = "Ftsc8" Then
            Ftsc8()
        End If
        If ActiveTab = "Ftsc9" Then
            Ftsc9()
        End If
        If ActiveTab = "Ftsc10" Then
            Ftsc10()
        End If
        If ActiveTab = "Ftsc11" Then
            Ftsc11()
        End If
        If ActiveTab = "Ftsc12" Then
            Ftsc12()
        End If
        If ActiveTab = "Ftsc13" Then
            Ftsc13()
        End If
        If ActiveTab = "Ftsc14" Then
            Ftsc14()
        End If
        If ActiveTab = "Ftsc15" Then
            Ftsc15()
        End If
        If ActiveTab = "Ftsc16" Then
            Ftsc16()
        End If
        If ActiveTab = "Ftsc17" Then
            Ftsc17()
        End If
        If ActiveTab = "Ftsc18" Then
            Ftsc18()
        End If
        If ActiveTab = "Ftsc19" Then
            Ftsc19()
        End If
        If ActiveTab = "Ftsc20" Then
            Ftsc20()
        End If
        If ActiveTab = "Ftsc21" Then
            Ftsc21()
        End If
        If ActiveTab = "Ftsc22" Then
            Ftsc22()
        End If
        If ActiveTab = "Ftsc23" Then
            Ftsc23()
        End If
        If ActiveTab = "Ftsc24" Then
            Ftsc24()
        End If
        If ActiveTab = "Ftsc25" Then
            Ftsc25()
        End If
        If ActiveTab = "Ftsc26" Then
            Ftsc26()
        End If
        If ActiveTab = "Ftsw1" Then
            Ftsw1()
        End If
        If ActiveTab = "Ftsw2" Then
            Ftsw2()
        End If
        If ActiveTab = "Ftsw3" Then
            Ftsw3()
        End If
        If ActiveTab = "Ftsw4" Then
            Ftsw4()
        End If
        If ActiveTab = "Ftsw5" Then
            Ftsw5()
        End If
        If ActiveTab = "Ftsw6" Then
            Ftsw6()
        End If
        If ActiveTab = "Ftsw7" Then
            Ftsw7()
        End If
        If ActiveTab = "Ftsw8" Then
            Ftsw8()
        End If
        If ActiveTab = "Ftsw9" Then
            Ftsw9()
        End If
        If ActiveTab = "Ftsw10" Then
            Ftsw10()
        End If
        If ActiveTab = "Ftsw11" Then
            Ftsw11()
        End If
        If ActiveTab = "Ftsw12" Then
            Ftsw12()
        End If
        If ActiveTab = "Ftsw13" Then
            Ftsw13()
        End If
        If ActiveTab = "Ftsw14" Then
            Ftsw14()
        End If
        If ActiveTab = "Vlfl1" Then
            Vlfl1()
        End If
        If ActiveTab = "Vlfl2" Then
            Vlfl2()
        End If
        If ActiveTab = "Vlfl3" Then
            Vlfl3()
        End If
        If ActiveTab = "Vlfl4" Then
            Vlfl4()
        End If
        If ActiveTab = "Vlfl5" Then
            Vlfl5()
        End If
        If ActiveTab = "Vlfl6" Then
            Vlfl6()
        End If
        If ActiveTab = "Vlfl7" Then
            Vlfl7()
        End If
        If ActiveTab = "Vlfl8" Then
            Vlfl8()
        End If
        ' Pipe1 is the last of the dispatch tests.
        If ActiveTab = "Pipe1" Then
            Pipe1()
        End If
    End Sub

    ''' <summary>
    ''' The search table holds one row per tab: key, title, three search words and the standard
    ''' the sheet follows. The sub-sector's rows, in tab order, fill the Tab picker. The tab
    ''' routine that follows names the buttons it uses, so the others go back to their own names,
    ''' which DesigBtns hides.
    ''' </summary>
    Public Sub GetTitle()
        ' The search table is loaded only when its row count is zero, so later calls reuse the
        ' rows already in memory.
        If SearchFileQty = 0 Then LoadSearchFile()
        ' The count is reset each call, so the arrays hold only the current sub-sector's tabs. Any
        ' slots past the new count keep stale entries from an earlier, longer sub-sector.
        TitleArrayQty = 0
        For I As Integer = 1 To SearchFileQty
            ' A row whose key equals ActiveTab sets the titles from column 2 and the long spec
            ' from column 6. If no row matches, these fields keep their previous values. If
            ' several rows match, the last one wins.
            If SearchRef(I, 1) = ActiveTab Then
                Title = SearchRef(I, 2)
                ActivityTitle = SearchRef(I, 2)
                ActivitySpecLong = SearchRef(I, 6)
            End If
            ' Matching on the first four characters groups a sub-sector. For ActiveTab "Ftsc3",
            ' rows "Ftsc1" to "Ftsc26" all match and TitleArrayQty ends at 26. "Fl6b" and "Flan"
            ' stay separate because they differ within those four characters.
            If Mid(SearchRef(I, 1), 1, 4) = Mid(ActiveTab, 1, 4) Then
                TitleArrayQty = TitleArrayQty + 1
                TabArray(TitleArrayQty) = SearchRef(I, 1)
                TitleArray(TitleArrayQty) = SearchRef(I, 2)
            End If
        Next I
        ' The picker has 26 fixed slots, which is the size of the Ftsc group. Slots up to
        ' TitleArrayQty are shown with their titles, and the rest are hidden and keep their old
        ' text. Tabs beyond the 26th in a group would not appear.
        For I As Integer = 1 To 26
            frmCyvibex.Combo1.DropDownItems(I - 1).Visible = (I <= TitleArrayQty)
            If I <= TitleArrayQty Then frmCyvibex.Combo1.DropDownItems(I - 1).Text = TitleArray(I)
        Next I
        ' The picker's caption shows the current tab's title, as found in the loop above.
        frmCyvibex.Combo1.Text = Title
        ' Every sheet starts from blank header labels, so none keeps a line of the sheet before.
        ClearHeaderText()
        ' All six tooltips are reset to the button's own name before Clicker calls the tab
        ' routine, so a routine only has to set the buttons it uses.
        frmCyvibex.Btn1.ToolTipText = "Btn1"
        frmCyvibex.Btn2.ToolTipText = "Btn2"
        frmCyvibex.Btn3.ToolTipText = "Btn3"
        frmCyvibex.Btn4.ToolTipText = "Btn4"
        frmCyvibex.Btn5.ToolTipText = "Btn5"
        frmCyvibex.Btn6.ToolTipText = "Btn6"
    End Sub

    ''' <summary>
    ''' Checks the current tab in the Tab picker and the current sub-sector's menu item.
    ''' </summary>
    Public Sub AddChecks()
        For I As Integer = 1 To 26
            ' AndAlso keeps stale TabArray entries past TitleArrayQty from being compared, so a
            ' hidden slot is never ticked. The slot whose key equals ActiveTab is ticked, and all
            ' others are cleared.
            CType(frmCyvibex.Combo1.DropDownItems(I - 1), ToolStripMenuItem).Checked = (I <= TitleArrayQty AndAlso TabArray(I) = ActiveTab)
        Next I
        ' Split with no delimiter splits on spaces, which gives 39 four-character codes. The space
        ' before the closing quote of the first part is needed: without it, "GrtjVlfl" would form
        ' one code and shift every later pairing.
        Dim Sectors() As String = Split("Flan Flaa Flap Orif Fl6b Flbx Flre Flco Fldi Flhb Flbs Ftbw Ftsc Ftsw Gflt Gspr Grtj " &
            "Vlfl Vlbw Vlsc Vlsw Blnu Pipe Piwt Wbol Wbpi Nuts Srra Srrb Srrc Srrd Srre Comp Gpas Span Fxly Pwal Ptem Psiz")
        With frmCyvibex
            ' This array is paired with Sectors by position, and both hold 39 entries. The same
            ' index must name the same sub-sector in both, so any addition or reorder has to be
            ' made in both lists together.
            Dim MenuItems() As ToolStripMenuItem = {.FlangeTab1, .FlangeTab2, .FlangeTab3, .FlangeTab4, .FlangeTab5, .FlangeTab6,
                .FlangeTab7, .FlangeTab8, .FlangeTab9, .FlangeTab10, .FlangeTab11, .FittingTab1, .FittingTab2, .FittingTab3,
                .GasketTab1, .GasketTab2, .GasketTab3, .ValveTab1, .ValveTab2, .ValveTab3, .ValveTab4, .mnuLineBlanks,
                .PipeTab1, .PipeTab2, .WeldedBranchTab1, .WeldedBranchTab2, .mnuNuts, .StrainersTab1, .StrainersTab2,
                .StrainersTab3, .StrainersTab4, .StrainersTab5, .mnuASMEComposite, .mnuSpacing, .mnuSafeSpans,
                .mnuPipeFlexibility, .mnuWallThicknesCalculator, .mnuFlangeSafePressure, .mnuPipeSize}
            ' The loop bound comes from Sectors, so a code added without a matching menu item
            ' would index past the end of MenuItems. The codes are distinct, so at most one item
            ' is ticked. If ActiveTab's prefix is not in the list, all items are cleared.
            For I As Integer = 0 To UBound(Sectors)
                MenuItems(I).Checked = (Sectors(I) = Mid(ActiveTab, 1, 4))
            Next I
        End With
    End Sub
End Module
