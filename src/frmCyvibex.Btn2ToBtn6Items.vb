' Handles the main form's toolstrip: stepping the active tab back by one or jumping to the last
' tab, running tool actions picked by text from a combo box, opening data-entry forms from the
' buttons Btn2 to Btn6, and routing the numbered dropdown items of those buttons to a routine for
' each button. Each button works in one of two modes. With ShowDropDownArrow False, a click opens
' an input form chosen by its ToolTipText, and in some cases also by the ActiveTab prefix. With
' the arrow shown, its numbered items act instead. The handlers share state only through
' form-level fields: ActiveTab, TabbCount, TabArray and TabbQty for tab position, ActiveData for
' the field being edited, and ItemSelected for the picked item number. Each handler sets these
' fields before it calls the next routine or opens a form, so that order must be kept when editing
' any line here.
Partial Public Class frmCyvibex
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        'MOVE ACTIVE TAB BACK ONE IF TAB BTN 2 IS CLICKED
        If TabbCount > 1 Then TabbCount = TabbCount - 1 : ActiveTab = TabArray(TabbCount) : SaveActiveTab() : WhiteBlock() : Combo1.ForeColor = Color.White : Clicker()
    End Sub

    Private Sub ToolStripButton4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        'MOVE ACTIVE TAB TO THE LAST TAB IF TAB BTN 4 IS CLICKED
        ActiveTab = Trim(Mid(ActiveTab, 1, 4)) & TabbQty : SaveActiveTab() : WhiteBlock() : Combo1.ForeColor = Color.White : Clicker()
    End Sub

    Private Sub ToolStripComboBox6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox6.Click

    End Sub

    Private Sub ToolStripComboBox6_SelectedIndexChanged1(sender As System.Object, e As System.EventArgs) Handles ToolStripComboBox6.SelectedIndexChanged
        ' Each option is tested with its own If rather than ElseIf, so all ten comparisons run on
        ' every change. Since the texts differ, at most one action fires, and text that matches
        ' none of them, including an empty selection, does nothing. The match is against the
        ' displayed item text, so renaming an item in the combo list without changing its string
        ' here stops its action from running.
        If ToolStripComboBox6.Text = "Copy to V11" Then CopyToV11()
        If ToolStripComboBox6.Text = "View Database 1" Then ViewDataBase1()
        If ToolStripComboBox6.Text = "View Database 2" Then ViewDataBase2()
        ' This is the only option that opens a form rather than calling a routine. frmChecker is
        ' used through its default instance, so choosing the option again while the checker is
        ' open does not create a second copy.
        If ToolStripComboBox6.Text = "Check Current Tab" Then frmChecker.Show()
        If ToolStripComboBox6.Text = "Load Dxf" Then LoadDxf()
        If ToolStripComboBox6.Text = "Initialize for distribution" Then InitializeforDistribution()
        If ToolStripComboBox6.Text = "Save Default Tabs" Then AddDefaultSettings()
        If ToolStripComboBox6.Text = "CsvToB4A" Then CsvToB4A()
        If ToolStripComboBox6.Text = "DxfToB4A" Then DxfToB4A()
        If ToolStripComboBox6.Text = "UploadUserFilePerl" Then UploadUserFilePerl()

    End Sub
#Region "Toolstrip"
#Region "Backpanel"
#Region "Text"
#Region "Btn2"
    Private Sub Btn2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2.Click
        ' Btn2 acts as a data-entry button only when it shows no dropdown arrow and its tooltip
        ' reads "Design Temperature"; otherwise the click does nothing here and its numbered items
        ' take over. ActiveData is set before the form opens. The form is closed and then shown,
        ' so its default instance is disposed and a new one is created, rather than an already
        ' open copy being shown again.
        If Btn2.ShowDropDownArrow = False And Btn2.ToolTipText = "Design Temperature" Then ActiveData = "Design Temperature" : frmDataInput_Ptem.Close() : frmDataInput_Ptem.Show()
    End Sub
#End Region
#End Region
#End Region
#Region "Btn2_Clicks"
    ''' <summary>
    ''' Each numbered item of Btn2's dropdown stores its own position, 1 to 44, in the form-level
    ''' ItemSelected field, then calls Btn2Selected with no argument. The number is handed over only
    ''' through this field, so it must be assigned before the call. Item Btn2_7, for example, leaves
    ''' ItemSelected at 7.
    ''' </summary>
    Private Sub Btn2_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_1.Click
        ItemSelected = 1 : Btn2Selected()
    End Sub
    Private Sub Btn2_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_2.Click
        ItemSelected = 2 : Btn2Selected()
    End Sub
    Private Sub Btn2_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_3.Click
        ItemSelected = 3 : Btn2Selected()
    End Sub
    Private Sub Btn2_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_4.Click
        ItemSelected = 4 : Btn2Selected()
    End Sub
    Private Sub Btn2_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_5.Click
        ItemSelected = 5 : Btn2Selected()
    End Sub
    Private Sub Btn2_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_6.Click
        ItemSelected = 6 : Btn2Selected()
    End Sub
    Private Sub Btn2_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_7.Click
        ItemSelected = 7 : Btn2Selected()
    End Sub
    Private Sub Btn2_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_8.Click
        ItemSelected = 8 : Btn2Selected()
    End Sub
    Private Sub Btn2_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_9.Click
        ItemSelected = 9 : Btn2Selected()
    End Sub
    Private Sub Btn2_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_10.Click
        ItemSelected = 10 : Btn2Selected()
    End Sub
    Private Sub Btn2_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_11.Click
        ItemSelected = 11 : Btn2Selected()
    End Sub
    Private Sub Btn2_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_12.Click
        ItemSelected = 12 : Btn2Selected()
    End Sub
    Private Sub Btn2_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_13.Click
        ItemSelected = 13 : Btn2Selected()
    End Sub
    Private Sub Btn2_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_14.Click
        ItemSelected = 14 : Btn2Selected()
    End Sub
    Private Sub Btn2_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_15.Click
        ItemSelected = 15 : Btn2Selected()
    End Sub
    Private Sub Btn2_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_16.Click
        ItemSelected = 16 : Btn2Selected()
    End Sub
    Private Sub Btn2_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_17.Click
        ItemSelected = 17 : Btn2Selected()
    End Sub
    Private Sub Btn2_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_18.Click
        ItemSelected = 18 : Btn2Selected()
    End Sub
    Private Sub Btn2_19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_19.Click
        ItemSelected = 19 : Btn2Selected()
    End Sub
    Private Sub Btn2_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_20.Click
        ItemSelected = 20 : Btn2Selected()
    End Sub
    Private Sub Btn2_21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_21.Click
        ItemSelected = 21 : Btn2Selected()
    End Sub
    Private Sub Btn2_22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_22.Click
        ItemSelected = 22 : Btn2Selected()
    End Sub
    Private Sub Btn2_23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_23.Click
        ItemSelected = 23 : Btn2Selected()
    End Sub
    Private Sub Btn2_24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_24.Click
        ItemSelected = 24 : Btn2Selected()
    End Sub
    Private Sub Btn2_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_25.Click
        ItemSelected = 25 : Btn2Selected()
    End Sub
    Private Sub Btn2_26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_26.Click
        ItemSelected = 26 : Btn2Selected()
    End Sub
    Private Sub Btn2_27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_27.Click
        ItemSelected = 27 : Btn2Selected()
    End Sub
    Private Sub Btn2_28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_28.Click
        ItemSelected = 28 : Btn2Selected()
    End Sub
    Private Sub Btn2_29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_29.Click
        ItemSelected = 29 : Btn2Selected()
    End Sub
    Private Sub Btn2_30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_30.Click
        ItemSelected = 30 : Btn2Selected()
    End Sub
    Private Sub Btn2_31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_31.Click
        ItemSelected = 31 : Btn2Selected()
    End Sub
    Private Sub Btn2_32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_32.Click
        ItemSelected = 32 : Btn2Selected()
    End Sub
    Private Sub Btn2_33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_33.Click
        ItemSelected = 33 : Btn2Selected()
    End Sub
    Private Sub Btn2_34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_34.Click
        ItemSelected = 34 : Btn2Selected()
    End Sub
    Private Sub Btn2_35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_35.Click
        ItemSelected = 35 : Btn2Selected()
    End Sub
    Private Sub Btn2_36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_36.Click
        ItemSelected = 36 : Btn2Selected()
    End Sub
    Private Sub Btn2_37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_37.Click
        ItemSelected = 37 : Btn2Selected()
    End Sub
    Private Sub Btn2_38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_38.Click
        ItemSelected = 38 : Btn2Selected()
    End Sub
    Private Sub Btn2_39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_39.Click
        ItemSelected = 39 : Btn2Selected()
    End Sub
    Private Sub Btn2_40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_40.Click
        ItemSelected = 40 : Btn2Selected()
    End Sub
    Private Sub Btn2_41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_41.Click
        ItemSelected = 41 : Btn2Selected()
    End Sub
    Private Sub Btn2_42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_42.Click
        ItemSelected = 42 : Btn2Selected()
    End Sub
    Private Sub Btn2_43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_43.Click
        ItemSelected = 43 : Btn2Selected()
    End Sub
    Private Sub Btn2_44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2_44.Click
        ItemSelected = 44 : Btn2Selected()
    End Sub
    ''' <summary>
    ''' Btn3's dropdown items follow the same pattern with the numbers 1 to 44 but call
    ''' Btn3Selected. ItemSelected is shared by every button's items, so its value only has meaning
    ''' together with the routine called right after it.
    ''' </summary>
    Private Sub Btn3_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_1.Click
        ItemSelected = 1 : Btn3Selected()
    End Sub
    Private Sub Btn3_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_2.Click
        ItemSelected = 2 : Btn3Selected()
    End Sub
    Private Sub Btn3_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_3.Click
        ItemSelected = 3 : Btn3Selected()
    End Sub
    Private Sub Btn3_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_4.Click
        ItemSelected = 4 : Btn3Selected()
    End Sub
    Private Sub Btn3_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_5.Click
        ItemSelected = 5 : Btn3Selected()
    End Sub
    Private Sub Btn3_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_6.Click
        ItemSelected = 6 : Btn3Selected()
    End Sub
    Private Sub Btn3_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_7.Click
        ItemSelected = 7 : Btn3Selected()
    End Sub
    Private Sub Btn3_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_8.Click
        ItemSelected = 8 : Btn3Selected()
    End Sub
    Private Sub Btn3_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_9.Click
        ItemSelected = 9 : Btn3Selected()
    End Sub
    Private Sub Btn3_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_10.Click
        ItemSelected = 10 : Btn3Selected()
    End Sub
    Private Sub Btn3_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_11.Click
        ItemSelected = 11 : Btn3Selected()
    End Sub
    Private Sub Btn3_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_12.Click
        ItemSelected = 12 : Btn3Selected()
    End Sub
    Private Sub Btn3_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_13.Click
        ItemSelected = 13 : Btn3Selected()
    End Sub
    Private Sub Btn3_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_14.Click
        ItemSelected = 14 : Btn3Selected()
    End Sub
    Private Sub Btn3_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_15.Click
        ItemSelected = 15 : Btn3Selected()
    End Sub
    Private Sub Btn3_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_16.Click
        ItemSelected = 16 : Btn3Selected()
    End Sub
    Private Sub Btn3_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_17.Click
        ItemSelected = 17 : Btn3Selected()
    End Sub
    Private Sub Btn3_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_18.Click
        ItemSelected = 18 : Btn3Selected()
    End Sub
    Private Sub Btn3_19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_19.Click
        ItemSelected = 19 : Btn3Selected()
    End Sub
    Private Sub Btn3_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_20.Click
        ItemSelected = 20 : Btn3Selected()
    End Sub
    Private Sub Btn3_21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_21.Click
        ItemSelected = 21 : Btn3Selected()
    End Sub
    Private Sub Btn3_22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_22.Click
        ItemSelected = 22 : Btn3Selected()
    End Sub
    Private Sub Btn3_23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_23.Click
        ItemSelected = 23 : Btn3Selected()
    End Sub
    Private Sub Btn3_24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_24.Click
        ItemSelected = 24 : Btn3Selected()
    End Sub
    Private Sub Btn3_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_25.Click
        ItemSelected = 25 : Btn3Selected()
    End Sub
    Private Sub Btn3_26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_26.Click
        ItemSelected = 26 : Btn3Selected()
    End Sub
    Private Sub Btn3_27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_27.Click
        ItemSelected = 27 : Btn3Selected()
    End Sub
    Private Sub Btn3_28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_28.Click
        ItemSelected = 28 : Btn3Selected()
    End Sub
    Private Sub Btn3_29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_29.Click
        ItemSelected = 29 : Btn3Selected()
    End Sub
    Private Sub Btn3_30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_30.Click
        ItemSelected = 30 : Btn3Selected()
    End Sub
    Private Sub Btn3_31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_31.Click
        ItemSelected = 31 : Btn3Selected()
    End Sub
    Private Sub Btn3_32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_32.Click
        ItemSelected = 32 : Btn3Selected()
    End Sub
    Private Sub Btn3_33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_33.Click
        ItemSelected = 33 : Btn3Selected()
    End Sub
    Private Sub Btn3_34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_34.Click
        ItemSelected = 34 : Btn3Selected()
    End Sub
    Private Sub Btn3_35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_35.Click
        ItemSelected = 35 : Btn3Selected()
    End Sub
    Private Sub Btn3_36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_36.Click
        ItemSelected = 36 : Btn3Selected()
    End Sub
    Private Sub Btn3_37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_37.Click
        ItemSelected = 37 : Btn3Selected()
    End Sub
    Private Sub Btn3_38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_38.Click
        ItemSelected = 38 : Btn3Selected()
    End Sub
    Private Sub Btn3_39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_39.Click
        ItemSelected = 39 : Btn3Selected()
    End Sub
    Private Sub Btn3_40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_40.Click
        ItemSelected = 40 : Btn3Selected()
    End Sub
    Private Sub Btn3_41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_41.Click
        ItemSelected = 41 : Btn3Selected()
    End Sub
    Private Sub Btn3_42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_42.Click
        ItemSelected = 42 : Btn3Selected()
    End Sub
    Private Sub Btn3_43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_43.Click
        ItemSelected = 43 : Btn3Selected()
    End Sub
    Private Sub Btn3_44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3_44.Click
        ItemSelected = 44 : Btn3Selected()
    End Sub
    ''' <summary>
    ''' Btn4's items repeat the scheme for 1 to 44 and call Btn4Selected. No handler works out the
    ''' number from sender, so each new item needs its own handler with the next number written in.
    ''' </summary>
    Private Sub Btn4_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_1.Click
        ItemSelected = 1 : Btn4Selected()
    End Sub
    Private Sub Btn4_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_2.Click
        ItemSelected = 2 : Btn4Selected()
    End Sub
    Private Sub Btn4_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_3.Click
        ItemSelected = 3 : Btn4Selected()
    End Sub
    Private Sub Btn4_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_4.Click
        ItemSelected = 4 : Btn4Selected()
    End Sub
    Private Sub Btn4_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_5.Click
        ItemSelected = 5 : Btn4Selected()
    End Sub
    Private Sub Btn4_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_6.Click
        ItemSelected = 6 : Btn4Selected()
    End Sub
    Private Sub Btn4_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_7.Click
        ItemSelected = 7 : Btn4Selected()
    End Sub
    Private Sub Btn4_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_8.Click
        ItemSelected = 8 : Btn4Selected()
    End Sub
    Private Sub Btn4_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_9.Click
        ItemSelected = 9 : Btn4Selected()
    End Sub
    Private Sub Btn4_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_10.Click
        ItemSelected = 10 : Btn4Selected()
    End Sub
    Private Sub Btn4_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_11.Click
        ItemSelected = 11 : Btn4Selected()
    End Sub
    Private Sub Btn4_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_12.Click
        ItemSelected = 12 : Btn4Selected()
    End Sub
    Private Sub Btn4_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_13.Click
        ItemSelected = 13 : Btn4Selected()
    End Sub
    Private Sub Btn4_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_14.Click
        ItemSelected = 14 : Btn4Selected()
    End Sub
    Private Sub Btn4_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_15.Click
        ItemSelected = 15 : Btn4Selected()
    End Sub
    Private Sub Btn4_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_16.Click
        ItemSelected = 16 : Btn4Selected()
    End Sub
    Private Sub Btn4_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_17.Click
        ItemSelected = 17 : Btn4Selected()
    End Sub
    Private Sub Btn4_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_18.Click
        ItemSelected = 18 : Btn4Selected()
    End Sub
    Private Sub Btn4_19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_19.Click
        ItemSelected = 19 : Btn4Selected()
    End Sub
    Private Sub Btn4_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_20.Click
        ItemSelected = 20 : Btn4Selected()
    End Sub
    Private Sub Btn4_21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_21.Click
        ItemSelected = 21 : Btn4Selected()
    End Sub
    Private Sub Btn4_22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_22.Click
        ItemSelected = 22 : Btn4Selected()
    End Sub
    Private Sub Btn4_23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_23.Click
        ItemSelected = 23 : Btn4Selected()
    End Sub
    Private Sub Btn4_24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_24.Click
        ItemSelected = 24 : Btn4Selected()
    End Sub
    Private Sub Btn4_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_25.Click
        ItemSelected = 25 : Btn4Selected()
    End Sub
    Private Sub Btn4_26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_26.Click
        ItemSelected = 26 : Btn4Selected()
    End Sub
    Private Sub Btn4_27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_27.Click
        ItemSelected = 27 : Btn4Selected()
    End Sub
    Private Sub Btn4_28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_28.Click
        ItemSelected = 28 : Btn4Selected()
    End Sub
    Private Sub Btn4_29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_29.Click
        ItemSelected = 29 : Btn4Selected()
    End Sub
    Private Sub Btn4_30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_30.Click
        ItemSelected = 30 : Btn4Selected()
    End Sub
    Private Sub Btn4_31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_31.Click
        ItemSelected = 31 : Btn4Selected()
    End Sub
    Private Sub Btn4_32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_32.Click
        ItemSelected = 32 : Btn4Selected()
    End Sub
    Private Sub Btn4_33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_33.Click
        ItemSelected = 33 : Btn4Selected()
    End Sub
    Private Sub Btn4_34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_34.Click
        ItemSelected = 34 : Btn4Selected()
    End Sub
    Private Sub Btn4_35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_35.Click
        ItemSelected = 35 : Btn4Selected()
    End Sub
    Private Sub Btn4_36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_36.Click
        ItemSelected = 36 : Btn4Selected()
    End Sub
    Private Sub Btn4_37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_37.Click
        ItemSelected = 37 : Btn4Selected()
    End Sub
    Private Sub Btn4_38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_38.Click
        ItemSelected = 38 : Btn4Selected()
    End Sub
    Private Sub Btn4_39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_39.Click
        ItemSelected = 39 : Btn4Selected()
    End Sub
    Private Sub Btn4_40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_40.Click
        ItemSelected = 40 : Btn4Selected()
    End Sub
    Private Sub Btn4_41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_41.Click
        ItemSelected = 41 : Btn4Selected()
    End Sub
    Private Sub Btn4_42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_42.Click
        ItemSelected = 42 : Btn4Selected()
    End Sub
    Private Sub Btn4_43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_43.Click
        ItemSelected = 43 : Btn4Selected()
    End Sub
    Private Sub Btn4_44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4_44.Click
        ItemSelected = 44 : Btn4Selected()
    End Sub
    ''' <summary>
    ''' Btn5 has handlers for only nine items, numbered 1 to 9, each of which sets ItemSelected and
    ''' then calls Btn5Selected.
    ''' </summary>
    Private Sub Btn5_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn5_1.Click
        ItemSelected = 1 : Btn5Selected()
    End Sub
    Private Sub Btn5_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn5_2.Click
        ItemSelected = 2 : Btn5Selected()
    End Sub
    Private Sub Btn5_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn5_3.Click
        ItemSelected = 3 : Btn5Selected()
    End Sub
    Private Sub Btn5_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn5_4.Click
        ItemSelected = 4 : Btn5Selected()
    End Sub
    Private Sub Btn5_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn5_5.Click
        ItemSelected = 5 : Btn5Selected()
    End Sub
    Private Sub Btn5_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn5_6.Click
        ItemSelected = 6 : Btn5Selected()
    End Sub
    Private Sub Btn5_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn5_7.Click
        ItemSelected = 7 : Btn5Selected()
    End Sub
    Private Sub Btn5_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn5_8.Click
        ItemSelected = 8 : Btn5Selected()
    End Sub
    Private Sub Btn5_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn5_9.Click
        ItemSelected = 9 : Btn5Selected()
    End Sub
#End Region

    ''' <summary>
    ''' The Pwal input form is closed on every click, before any tooltip is checked, so this button
    ''' ends an open Pwal input form even when no branch below matches.
    ''' </summary>
    Private Sub Btn5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn5.Click
        'DATA ENTRY FROM BUTTONS 5
        frmDataInput_Pwal.Close()
        ' The four checks are separate Ifs on distinct tooltip texts, so at most one of them opens
        ' a form. ActiveData receives "DistanceBetweenAnchors" with no spaces, while the tooltip
        ' it is matched against has spaces, so the display text and the stored key are not
        ' interchangeable strings.
        If Btn5.ShowDropDownArrow = False And Btn5.ToolTipText = "Distance Between Anchors" Then ActiveData = "DistanceBetweenAnchors" : frmDataInput_Fxly.Close() : frmDataInput_Fxly.Show()
        If Btn5.ShowDropDownArrow = False And Btn5.ToolTipText = "Distance To Anchor" Then ActiveData = "DistanceToAnchor" : frmDataInput_Fxly.Close() : frmDataInput_Fxly.Show()
        If Btn5.ShowDropDownArrow = False And Btn5.ToolTipText = "Corrosion Allowance" Then ActiveData = "Corrosion Allowance" : frmDataInput_Pwal.Close() : frmDataInput_Pwal.Show()
        ' Here "Design Temperature" opens the Fxly input form, whereas Btn2 opens the Ptem form
        ' for the same tooltip. The same ActiveData value can therefore be edited in different
        ' forms, depending on which button carries that tooltip.
        If Btn5.ShowDropDownArrow = False And Btn5.ToolTipText = "Design Temperature" Then ActiveData = "Design Temperature" : frmDataInput_Fxly.Close() : frmDataInput_Fxly.Show()
    End Sub

    ''' <summary>
    ''' Both the Pwal and the Fxly input forms are closed before any check. After this click at most
    ''' one of them is open, and neither stays open when no branch matches.
    ''' </summary>
    Private Sub Btn4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4.Click
        'DATA ENTRY FROM BUTTONS 4
        frmDataInput_Pwal.Close() : frmDataInput_Fxly.Close()
        ' These branches also test the ActiveTab prefix, so a tooltip only acts on the matching
        ' kind of tab. With ActiveTab "Fxly2" and tooltip "Ambient Temperature", ActiveData
        ' becomes "Ambient Temperature" and the Fxly form opens; on a "Pwal" tab the same tooltip
        ' does nothing. StartsWith compares case-sensitively, so "fxly2" would not match.
        If ActiveTab.StartsWith("Fxly") And Btn4.ShowDropDownArrow = False And Btn4.ToolTipText = "Ambient Temperature" Then ActiveData = "Ambient Temperature" : frmDataInput_Fxly.Show()
        If ActiveTab.StartsWith("Fxly") And Btn4.ShowDropDownArrow = False And Btn4.ToolTipText = "Design Temperature" Then ActiveData = "Design Temperature" : frmDataInput_Fxly.Show()
        ' On a Pwal tab, "Design Temperature" opens the Pwal form instead of the Fxly one. For
        ' this tooltip the tab prefix, not the tooltip alone, decides which input form edits the
        ' value.
        If ActiveTab.StartsWith("Pwal") And Btn4.ShowDropDownArrow = False And Btn4.ToolTipText = "Design Temperature" Then ActiveData = "Design Temperature" : frmDataInput_Pwal.Close() : frmDataInput_Pwal.Show()
    End Sub

    ''' <summary>
    ''' Only the first branch is limited by the ActiveTab prefix; "Design Pressure" and "Flow Rate"
    ''' act on any tab whose Btn3 carries that tooltip. Unlike the Btn4 and Btn5 handlers, nothing
    ''' is closed up front, so each branch closes its own form just before showing it.
    ''' </summary>
    Private Sub Btn3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3.Click
        'DATA ENTRY FROM BUTTONS 3
        If ActiveTab.StartsWith("Fxly") And Btn3.ShowDropDownArrow = False And Btn3.ToolTipText = "Ambient Temperature" Then ActiveData = "Ambient Temperature" : frmDataInput_Fxly.Close() : frmDataInput_Fxly.Show()
        If Btn3.ShowDropDownArrow = False And Btn3.ToolTipText = "Design Pressure" Then ActiveData = "Design Pressure" : frmDataInput_Pwal.Close() : frmDataInput_Pwal.Show()
        ' "Flow Rate" opens the Psiz input form, the only place in these handlers where that form
        ' is used.
        If Btn3.ShowDropDownArrow = False And Btn3.ToolTipText = "Flow Rate" Then ActiveData = "Flow Rate" : frmDataInput_Psiz.Close() : frmDataInput_Psiz.Show()
    End Sub

    ''' <summary>
    ''' As in the Btn5 handler, the Pwal form is closed on every click before the tooltip is
    ''' checked.
    ''' </summary>
    Private Sub Btn6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn6.Click
        'DATA ENTRY FROM BUTTONS 6
        frmDataInput_Pwal.Close()
        If Btn6.ShowDropDownArrow = False And Btn6.ToolTipText = "Mill Tolerance" Then ActiveData = "Mill Tolerance" : frmDataInput_Pwal.Close() : frmDataInput_Pwal.Show()

        ' The anchor-distance branches store the keys "DistanceToAnchor" and
        ' "DistanceBetweenAnchors" without spaces, the same values Btn5 sets. Either button can
        ' open the Fxly form for these fields, depending on which one carries the tooltip.
        If Btn6.ShowDropDownArrow = False And Btn6.ToolTipText = "Distance To Anchor" Then ActiveData = "DistanceToAnchor" : frmDataInput_Fxly.Close() : frmDataInput_Fxly.Show()
        If Btn6.ShowDropDownArrow = False And Btn6.ToolTipText = "Distance Between Anchors" Then ActiveData = "DistanceBetweenAnchors" : frmDataInput_Fxly.Close() : frmDataInput_Fxly.Show()
    End Sub

    ''' <summary>
    ''' Btn6 has three dropdown items, numbered 1 to 3. Like the other buttons' items, each sets
    ''' ItemSelected before it calls Btn6Selected.
    ''' </summary>
    Private Sub Btn6_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn6_1.Click
        ItemSelected = 1 : Btn6Selected()
    End Sub
    Private Sub Btn6_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn6_2.Click
        ItemSelected = 2 : Btn6Selected()
    End Sub
    Private Sub Btn6_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn6_3.Click
        ItemSelected = 3 : Btn6Selected()
    End Sub
#End Region


End Class
