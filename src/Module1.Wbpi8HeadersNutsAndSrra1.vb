' Fills the header labels of frmCyvibex for several fitting views and sets up the nut and Srra1
' views from their data tables. Each setup routine follows the same steps. It sets shared module
' state (tab number and count, size limits, table name and folder, sensor column) and calls
' LoadDataBase1. It then clamps MainSize to the loaded row count and labels the buttons. Last, it
' either shows an error block or calls its Headers routine and then GotoForm. Each Headers routine
' reads ActiveDba by table, row and column, writes a title and a rounded weight, clears Label3 to
' Label6 and pins Label7 above the status strip; the Wbpi routines also write a derived value into
' column 10 of the MainSize row of table 1.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Partial Module Module1

    Sub Wbpi8_Headers()

        ' The title joins the main size from table 1 and the small size from table 2, both from
        ' column ListCol, each followed by ListUnitsSign.
        frmCyvibex.Label1.Text = ActiveDba(CStr(1), MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(CStr(2), SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        ' Weight comes from column 4 of the SmallSize row of table 2, scaled by WeightFactor and
        ' rounded to two decimal places.
        TempString = System.Math.Round(Val(ActiveDba(CStr(2), SmallSize, CStr(4))) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        ' h, half of column 3 of the main row, is used in the formula below.
        AnyInt = Val(ActiveDba(CStr(1), MainSize, CStr(3))) / 2
        ' With R from column 5 of table 3, this stores column 3 of table 2 plus sqrt((R + h)^2 -
        ' R^2); for R = 5 and h = 5 that is sqrt(100 - 25) ≈ 8.66 added on.
        ActiveDba(CStr(1), MainSize, CStr(10)) = Val(ActiveDba(CStr(2), SmallSize, CStr(3))) + ((Val(ActiveDba(CStr(3), MainSize, CStr(5))) + AnyInt) ^ 2 - (Val(ActiveDba(CStr(3), MainSize, CStr(5))) ^ 2)) ^ 0.5
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Label7 sits 8 pixels above the status strip, takes half the strip's width and ends 8
        ' pixels short of its right edge.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    Sub Wbpi9_Headers()

        frmCyvibex.Label1.Text = ActiveDba(CStr(1), MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(CStr(2), SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = System.Math.Round(Val(ActiveDba(CStr(2), SmallSize, CStr(4))) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        AnyInt = Val(ActiveDba(CStr(1), MainSize, CStr(3))) / 2
        ' This gives h times √2, as sqrt(h² × 2). The result goes back into AnyInt, so that
        ' variable's declared type decides any rounding before the sum below.
        AnyInt = (AnyInt ^ 2 * 2) ^ 0.5
        ActiveDba(CStr(1), MainSize, CStr(10)) = AnyInt + Val(ActiveDba(CStr(2), SmallSize, CStr(3)))
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    Sub Wbpi10_Headers()

        ' Unlike Wbpi8 and Wbpi9, the small size is read from table 1 at the SmallSize row, and
        ' ASMEClass replaces Rating.
        frmCyvibex.Label1.Text = ActiveDba(CStr(1), MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(CStr(1), SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        ' Maps the class index to a dimension column c of table 2: 1→3, 2→5, 4→7, 5→9, 6→11, 7→13,
        ' with the weight in column c + 1. Index 3 or any other value sets nothing, so c keeps
        ' whatever it held before.
        If ASMEClassIndex = 1 Then c = 3
        If ASMEClassIndex = 2 Then c = 5
        If ASMEClassIndex = 4 Then c = 7
        If ASMEClassIndex = 5 Then c = 9
        If ASMEClassIndex = 6 Then c = 11
        If ASMEClassIndex = 7 Then c = 13
        TempString = Math.Round(Val(ActiveDba(CStr(2), SmallSize, CInt(c + 1))) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        ' Half of main column 3 plus class column c. Str adds a leading space for non-negative
        ' values, so 5 + 12 is stored as " 17".
        ActiveDba(CStr(1), MainSize, CStr(10)) = Str(Val(ActiveDba(CStr(1), MainSize, CStr(3))) / 2 + Val(ActiveDba(CStr(2), SmallSize, CInt(c))))
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    Sub Wbpi11_Headers()

        frmCyvibex.Label1.Text = ActiveDba(CStr(1), MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(CStr(1), SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        If ASMEClassIndex = 1 Then c = 3
        If ASMEClassIndex = 2 Then c = 5
        If ASMEClassIndex = 4 Then c = 7
        If ASMEClassIndex = 5 Then c = 9
        If ASMEClassIndex = 6 Then c = 11
        If ASMEClassIndex = 7 Then c = 13
        TempString = Math.Round(Val(ActiveDba(CStr(2), SmallSize, CInt(c + 1))) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        AnyInt = Val(ActiveDba(CStr(1), MainSize, CStr(3))) / 2
        ' This uses the same chord term as Wbpi8, minus R, added to column c: with R = 5 and h = 5
        ' it gives sqrt(75) - 5 ≈ 3.66.
        ActiveDba(CStr(1), MainSize, CStr(10)) = Val(ActiveDba(CStr(2), SmallSize, CInt(c))) + ((Val(ActiveDba(CStr(3), MainSize, CStr(5))) + AnyInt) ^ 2 - (Val(ActiveDba(CStr(3), MainSize, CStr(5))) ^ 2)) ^ 0.5 - Val(ActiveDba(CStr(3), MainSize, CStr(5)))
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    Sub Wbpi12_Headers()

        frmCyvibex.Label1.Text = ActiveDba(CStr(1), MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(CStr(1), SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        If ASMEClassIndex = 1 Then c = 3
        If ASMEClassIndex = 2 Then c = 5
        If ASMEClassIndex = 4 Then c = 7
        If ASMEClassIndex = 5 Then c = 9
        If ASMEClassIndex = 6 Then c = 11
        If ASMEClassIndex = 7 Then c = 13
        TempString = Math.Round(Val(ActiveDba(CStr(2), SmallSize, CInt(c + 1))) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        AnyInt = Val(ActiveDba(CStr(1), MainSize, CStr(3))) / 2
        ' As in Wbpi9, h × √2, but here the sum with class column c is stored through Str.
        AnyInt = (AnyInt ^ 2 * 2) ^ 0.5
        ActiveDba(CStr(1), MainSize, CStr(10)) = Str(AnyInt + Val(ActiveDba(CStr(2), SmallSize, CInt(c))))
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub

    ''' <summary>
    ''' Sets up the first of two nut tabs. The state below tells LoadDataBase1 to read table Nuts1
    ''' from folder Nuts and makes column 3 the sensor column.
    ''' </summary>
    Sub Nuts1()
        SubTab = "Nuts1a"
        TabbCount = 1
        TabbQty = 2
        MinMainSize = 3
        LowerLimit = 3
        HigherLimit = MainSize
        DataBaseName1 = "Nuts1"
        DataFolder1 = "Nuts"
        Sensor1 = 3

        LoadDataBase1()

        ' A stored size past the last loaded row is clamped to that row, saved, and followed by
        ' Clicker before any row is read.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        DesigBtns()
        ChkType = "U_Z"

        ' A blank or "N/A" sensor cell ends setup with the error block, so neither the headers nor
        ' GotoForm run.
        If ActiveDba(CStr(1), MainSize, CStr(Sensor1)) = "" Or ActiveDba(CStr(1), MainSize, CStr(Sensor1)) = "N/A" Then ErrorMessageNuts() : Exit Sub
        Nuts1_Headers()
        GotoForm()

    End Sub
    ''' <summary>
    ''' This is the same sequence as Nuts1 for tab 2 and table Nuts2, so changes to the order belong
    ''' in both.
    ''' </summary>
    Sub Nuts2()
        SubTab = "Nuts2"
        TabbCount = 2
        TabbQty = 2
        MinMainSize = 3
        LowerLimit = 3
        HigherLimit = MainSize
        DataBaseName1 = "Nuts2"
        DataFolder1 = "Nuts"
        Sensor1 = 3

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        DesigBtns()
        ChkType = "U_Z"

        If ActiveDba(CStr(1), MainSize, CStr(Sensor1)) = "" Or ActiveDba(CStr(1), MainSize, CStr(Sensor1)) = "N/A" Then ErrorMessageNuts() : Exit Sub
        Nuts2_Headers()
        GotoForm()

    End Sub
    Sub Nuts1_Headers()

        frmCyvibex.Label1.Text = ActiveDba(CStr(1), MainSize, ListCol) & " " & Title
        ' Column 9 is scaled by WeightFactor and by 0.01; 250 with a factor of 1 shows 2.5.
        TempString = System.Math.Round(Val(ActiveDba(CStr(1), MainSize, CStr(9))) * WeightFactor * 0.01, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    Sub Nuts2_Headers()

        ' The tripled quote puts a literal double-quote character after the size, then a space.
        frmCyvibex.Label1.Text = ActiveDba(CStr(1), MainSize, ListCol) & """ " & Title
        ' This uses the same scaling as Nuts1_Headers, read from column 10.
        TempString = System.Math.Round(Val(ActiveDba(CStr(1), MainSize, CStr(10))) * WeightFactor * 0.01, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    ''' <summary>
    ''' Replaces the headers with a three-line notice. ClearHeaderText and WhiteBlock run first,
    ''' then Labels 1 to 3 are forced visible.
    ''' </summary>
    Sub ErrorMessageNuts()
        ClearHeaderText()
        WhiteBlock()
        frmCyvibex.Label1.Visible = True
        frmCyvibex.Label2.Visible = True
        frmCyvibex.Label3.Visible = True
        frmCyvibex.Label1.Text = ActivityTitle
        frmCyvibex.Label2.Text = "Not manufactured with the selected parameters"
        frmCyvibex.Label3.Text = "Try another size"
    End Sub
    Sub Srra1()

        SubTab = "Srra1a"
        TabbCount = 1
        TabbQty = 4
        MinMainSize = 3
        LowerLimit = 3
        HigherLimit = MainSize
        ' The table name is "SrrA1_" plus ASMEClass without its last character, so "300X" gives
        ' SrrA1_300. An empty ASMEClass passes Mid a length of -1, which raises an
        ' ArgumentException.
        DataBaseName1 = "SrrA1_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        DataFolder1 = "Srra"
        Sensor1 = 3

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        DesigBtns()

        ChkType = "U_C_Z"

        ' After DesigBtns, class buttons 3, 5, 6 and 7 are disabled and flagged off in
        ' ASMEClassEnabled; other class buttons are not touched here.
        frmCyvibex.Btn2_3.Enabled = False : ASMEClassEnabled(3) = False
        frmCyvibex.Btn2_5.Enabled = False : ASMEClassEnabled(5) = False
        frmCyvibex.Btn2_6.Enabled = False : ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False : ASMEClassEnabled(7) = False

        ' An empty or "N/A" sensor cell shows ErrorMessageSizeClass rather than the nut message.
        If ActiveDba(CStr(1), MainSize, CStr(Sensor1)) = "" Or ActiveDba(CStr(1), MainSize, CStr(Sensor1)) = "N/A" Then ErrorMessageSizeClass() : Exit Sub
        Srra1_Headers()
        GotoForm()

    End Sub
End Module
