' Fills and shows the main form's button bar and its status labels, opens data files in external
' programs, and writes the unit labels on the configuration form. DesigBtns resets the six main
' buttons and then runs each used button's own setup routine, while DesigBtn2ForBranchSize fills
' the items under button 2 from the second database table. The file-opening routines share the
' module variable A: ViewDataBase1 and ViewDataBase2 put a path in A and then call LoadExcel,
' which reads it, so A must be set right before that call.
Partial Module Module1
    Sub DesigBtn2ForBranchSize()
        ' The upper limit is MainSize capped by the row count of table 2, and SmallSize is then
        ' clamped into LowerLimit..HigherLimit. Example: MainSize 12, LineQtyDbase2 10, LowerLimit
        ' 3, SmallSize 11 gives HigherLimit 10 and SmallSize 10. The lower clamp runs last, so if
        ' LowerLimit exceeds HigherLimit, SmallSize ends at LowerLimit.
        HigherLimit = MainSize
        If HigherLimit > LineQtyDbase2 Then HigherLimit = LineQtyDbase2
        If SmallSize > HigherLimit Then SmallSize = HigherLimit
        If SmallSize < LowerLimit Then SmallSize = LowerLimit
        ' c is the item slot and starts at 1 while b walks the table rows, so row LowerLimit goes
        ' to Btn2_1, the next row to Btn2_2, and so on. There are 40 slots, so rows past
        ' LowerLimit+39 match no item. Items beyond the range keep whatever text they had before.
        c = 1
        For b = LowerLimit To HigherLimit
            ' Each item text is column ListCol of table 2 at row b, followed by the unit sign.
            If c = 1 Then frmCyvibex.Btn2_1.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 2 Then frmCyvibex.Btn2_2.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 3 Then frmCyvibex.Btn2_3.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 4 Then frmCyvibex.Btn2_4.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 5 Then frmCyvibex.Btn2_5.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 6 Then frmCyvibex.Btn2_6.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 7 Then frmCyvibex.Btn2_7.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 8 Then frmCyvibex.Btn2_8.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 9 Then frmCyvibex.Btn2_9.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 10 Then frmCyvibex.Btn2_10.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 11 Then frmCyvibex.Btn2_11.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 12 Then frmCyvibex.Btn2_12.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 13 Then frmCyvibex.Btn2_13.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 14 Then frmCyvibex.Btn2_14.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 15 Then frmCyvibex.Btn2_15.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 16 Then frmCyvibex.Btn2_16.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 17 Then frmCyvibex.Btn2_17.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 18 Then frmCyvibex.Btn2_18.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 19 Then frmCyvibex.Btn2_19.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 20 Then frmCyvibex.Btn2_20.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 21 Then frmCyvibex.Btn2_21.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 22 Then frmCyvibex.Btn2_22.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 23 Then frmCyvibex.Btn2_23.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 24 Then frmCyvibex.Btn2_24.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 25 Then frmCyvibex.Btn2_25.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 26 Then frmCyvibex.Btn2_26.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 27 Then frmCyvibex.Btn2_27.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 28 Then frmCyvibex.Btn2_28.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 29 Then frmCyvibex.Btn2_29.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 30 Then frmCyvibex.Btn2_30.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 31 Then frmCyvibex.Btn2_31.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 32 Then frmCyvibex.Btn2_32.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 33 Then frmCyvibex.Btn2_33.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 34 Then frmCyvibex.Btn2_34.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 35 Then frmCyvibex.Btn2_35.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 36 Then frmCyvibex.Btn2_36.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 37 Then frmCyvibex.Btn2_37.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 38 Then frmCyvibex.Btn2_38.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 39 Then frmCyvibex.Btn2_39.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            If c = 40 Then frmCyvibex.Btn2_40.Text = ActiveDba(2, b, ListCol) & ListUnitsSign
            c = c + 1
        Next b
        ' The button caption shows the clamped SmallSize row, so it matches one of the rows just
        ' listed whenever LowerLimit is not above HigherLimit.
        frmCyvibex.Btn2.Text = ActiveDba(2, SmallSize, ListCol) & ListUnitsSign
        frmCyvibex.StatusStrip_Btn2_Label.Text = "Small Size"
    End Sub
    Sub DesigBtns()
        'This procedure defines which buttons that have to be shown and hidden
        frmCyvibex.Btn1.BackColor = ColorTranslator.FromHtml(Btn1BaseColor)
        frmCyvibex.Btn2.BackColor = ColorTranslator.FromHtml(Btn2BaseColor)
        frmCyvibex.Btn3.BackColor = ColorTranslator.FromHtml(Btn3BaseColor)
        frmCyvibex.Btn4.BackColor = ColorTranslator.FromHtml(Btn4BaseColor)
        frmCyvibex.Btn5.BackColor = ColorTranslator.FromHtml(Btn5BaseColor)
        frmCyvibex.Btn6.BackColor = ColorTranslator.FromHtml(Btn6BaseColor)
        ' All status texts are blanked first, so only the labels that the called setup routines
        ' fill show text afterwards.
        frmCyvibex.StatusStrip_Btn1_Label.Text = ""
        frmCyvibex.StatusStrip_Btn2_Label.Text = ""
        frmCyvibex.StatusStrip_Btn3_Label.Text = ""
        frmCyvibex.StatusStrip_Btn4_Label.Text = ""
        frmCyvibex.StatusStrip_Btn5_Label.Text = ""
        frmCyvibex.StatusStrip_Btn6_Label.Text = ""
        If frmCyvibex.Btn1.ToolTipText <> "Btn1" Then
            DesigBtn1()
            frmCyvibex.Btn1.Visible = True
        Else
            frmCyvibex.Btn1.Visible = False
        End If
        If frmCyvibex.Btn2.ToolTipText <> "Btn2" Then
            DesigBtn2()
            frmCyvibex.Btn2.Visible = True
        Else
            frmCyvibex.Btn2.Visible = False
        End If
        If frmCyvibex.Btn3.ToolTipText <> "Btn3" Then
            DesigBtn3()
            frmCyvibex.Btn3.Visible = True
            ' Btn3 is the only button whose status label is also shown or hidden together with it.
            frmCyvibex.StatusStrip_Btn3_Label.Visible = True
        Else
            frmCyvibex.Btn3.Visible = False
            frmCyvibex.StatusStrip_Btn3_Label.Visible = False
        End If
        If frmCyvibex.Btn4.ToolTipText <> "Btn4" Then
            DesigBtn4()
            frmCyvibex.Btn4.Visible = True
        Else
            frmCyvibex.Btn4.Visible = False
        End If
        A = frmCyvibex.Btn5.ToolTipText
        If frmCyvibex.Btn5.ToolTipText <> "Btn5" Then
            DesigBtn5()
            frmCyvibex.Btn5.Visible = True
        Else
            frmCyvibex.Btn5.Visible = False
        End If
        If frmCyvibex.Btn6.ToolTipText <> "Btn6" Then
            DesigBtn6()
            frmCyvibex.Btn6.Visible = True
        Else
            frmCyvibex.Btn6.Visible = False
        End If
    End Sub
    Sub LoadDxf()
        ' On Error Resume Next lets each launch fail silently when that executable is absent, so
        ' all three install paths are tried in turn. If more than one exists, each opens the file.
        On Error Resume Next
        ' GetSubTab runs before ActiveTab is used and DropSubTab runs after the launches, so the
        ' path is built while the sub tab is in place.
        GetSubTab()
        ' The folder is the first four characters of ActiveTab, so a tab "ABCD12" opens
        ' Database\ABCD\ABCD12.dxf, relative to the current working directory.
        A = "Database\" & Mid(ActiveTab, 1, 4) & "\" & ActiveTab & ".dxf"
        Shell("C:\Program Files (x86)\ACad2000\acad.exe " & Chr(34) & A & Chr(34), AppWinStyle.NormalFocus, False, -1)
        Shell("C:\Program Files\AutoCAD 2010\acad.exe " & Chr(34) & A & Chr(34), AppWinStyle.NormalFocus, False, -1)
        Shell("C:\Program Files\ACad2000\acad.exe " & Chr(34) & A & Chr(34), AppWinStyle.NormalFocus, False, -1)
        DropSubTab()
    End Sub
    Sub ViewDataBase1()
        ' Builds the relative path of the first table's csv file in A, which LoadExcel reads.
        A = "DataBase\" & DataFolder1 & "\" & DataBaseName1 & ".csv"
        LoadExcel()
    End Sub
    Sub ViewDataBase2()
        ' Same as ViewDataBase1, but for the second table's folder and name.
        A = "DataBase\" & DataFolder2 & "\" & DataBaseName2 & ".csv"
        LoadExcel()
    End Sub
    Sub LoadExcel()
        ' Tries three fixed Excel install paths on the file in A, with errors ignored so a missing
        ' path does not stop the rest.
        On Error Resume Next
        Shell("c:\Program Files (x86)\Microsoft Office\Office12\excel.EXE " & Chr(34) & A & Chr(34), AppWinStyle.NormalFocus, False, -1)
        Shell("c:\Program Files\Microsoft Office\Office12\excel.EXE " & Chr(34) & A & Chr(34), AppWinStyle.NormalFocus, False, -1)
        Shell("c:\Program Files\Microsoft Office\Office14\excel.EXE " & Chr(34) & A & Chr(34), AppWinStyle.NormalFocus, False, -1)
    End Sub
    Sub DesigConfigsLabels()
        ' The flag is "Yes" only while the labels are written and is set back to "No" at the end.
        DesigConfigsCombosActive = "Yes"
        ' Only the exact values "Metric", "Millimeters" and "Fahrenheit" pick the first text. Any
        ' other value, empty included, gets the inch, pound or Celsius text.
        If Units = "Metric" Then
            frmConfigs.Label4.Text = "Dimension and Weight Units = Millimeter/Kilogram System"
        Else
            frmConfigs.Label4.Text = "Dimension and Weight Units = Inch/Pound System"
        End If
        If ListUnits = "Millimeters" Then
            frmConfigs.Label5.Text = "Pipe Nominal Bore Units = Millimeters"
        Else
            frmConfigs.Label5.Text = "Pipe Nominal Bore Units = Inches"
        End If
        If DegUnits = "Fahrenheit" Then
            frmConfigs.Label6.Text = "Temperature Units = Fahrenheit"
        Else
            frmConfigs.Label6.Text = "Temperature Units = Celsius"
        End If
        DesigConfigsCombosActive = "No"
    End Sub
End Module
