' Sets up several design tabs that share one pattern, driven entirely through module-level state.
' Each entry sub sets the tab position, unit labels, weight factor, database name and folder, and
' a check column (Sensor1). It then calls LoadDataBase1, limits MainSize to LineQtyDbase1 and sets
' up the size and class buttons. If the check cell for the selected row is empty or "N/A" it
' reports an error; otherwise it runs the matching _Headers sub and shows the form. The header
' subs read the row at MainSize, show a weight, and write dimensions formatted by FormatDim back
' into fixed columns of ActiveDba; FormatDim reads and returns its value through TempString.
Partial Module Module1

#Region "Design Tabs"


#Region "Gflt Services"

    ''' <summary>
    ''' DataBaseName1 and DataFolder1 are set before LoadDataBase1 so the load uses this tab's
    ''' table, and the MainSize check against LineQtyDbase1 comes after the load.
    ''' </summary>
    Public Sub Gflt2()
        SubTab = "Gflt2a"
        TabbCount = 2
        TabbQty = 3
        MinMainSize = 3

        ' Any Units value other than exactly "Imperial" takes the metric branch. With the imperial
        ' factor, a stored 10 is shown as 22.0462, rounded to 22.05 lb in the header.
        If Units = "Imperial" Then
            ' Chr(34) is the double-quote character, appended to dimensions as an inch mark;
            ' metric dimensions get nothing appended.
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Gflt2_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Gflt2"
        End If

        DataFolder1 = "Gflt"
        ' Sensor1 is the column tested below to decide whether this size and class exist. With
        ' ASMEClassIndex 2 it is column 8, the same column Gflt2_Headers formats as the dimension.
        Sensor1 = 6 + ASMEClassIndex
        Call LoadDataBase1()

        ' A saved size past the end of the table is pulled back to the last row, so a MainSize of
        ' 20 with 15 rows becomes 15. The new value is saved and Clicker is called before the row
        ' is read.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        Call DesigBtns()
        ChkType = "U_C_Z"
        ' Classes 5 to 7 are switched off both on the form and in ASMEClassEnabled, so the two
        ' stay in step for this tab.
        frmCyvibex.Btn2_5.Enabled = False
        ASMEClassEnabled(5) = False
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False


        ' An empty or "N/A" check cell means there is no data for this size and class, so the
        ' headers are not filled and GotoForm is not called.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeClass()
        Else
            Call Gflt2_Headers()
            Call GotoForm()
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as Gflt2, but with tab position 3 and the Gflt3 tables.
    ''' </summary>
    Public Sub Gflt3()
        SubTab = "Gflt3a"
        TabbCount = 3
        TabbQty = 3
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Gflt3_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Gflt3"
        End If

        DataFolder1 = "Gflt"
        Sensor1 = 6 + ASMEClassIndex
        Call LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        Call DesigBtns()
        ChkType = "U_C_Z"
        frmCyvibex.Btn2_5.Enabled = False
        ASMEClassEnabled(5) = False
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False


        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeClass()
        Else
            Call Gflt3_Headers()
            Call GotoForm()
        End If
    End Sub

    'headers for Gflt form
    Public Sub Gflt1_Headers()
        ' Label1 joins the list column of the selected row with the unit sign, title, class and
        ' face text.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        ' Val turns a non-numeric weight cell into 0, so a bad cell shows a weight of 0 rather
        ' than failing. Rounding to two places turns 3.5 × 2.20462 = 7.71617 into 7.72.
        TempString = Math.Round((Val(ActiveDba(1, MainSize, 13 + ASMEClassIndex)) * WeightFactor), 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        TempString = ActiveDba(1, MainSize, 6 + ASMEClassIndex)
        ' FormatDim works on TempString in place, so TempString must be loaded just before the
        ' call and read just after it.
        Call FormatDim()
        ' These writes change the loaded table in memory, so columns 3, 5, 6 and 12 keep these
        ' values for later readers of the row until the table is loaded again.
        ActiveDba(1, MainSize, 12) = TempString & Inchsign
        ActiveDba(1, MainSize, 3) = "Client specified"
        ActiveDba(1, MainSize, 5) = ""
        ActiveDba(1, MainSize, 6) = "Self centering"


        ' Labels 3 to 6 are cleared so text left over from a previous tab does not show.
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Label7 is placed 8 pixels above the status strip and 8 pixels in from its right edge, at
        ' half its width. For a strip with Left 0, Top 500 and Width 800, and a label 20 high,
        ' this gives Top 472, Width 400 and Left 392.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    'headers for Gflt2 form
    Public Sub Gflt2_Headers()
        ' Same steps and columns as Gflt1_Headers: weight from column 13 + class index, dimension
        ' from column 6 + class index written to column 12.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round((Val(ActiveDba(1, MainSize, 13 + ASMEClassIndex)) * WeightFactor), 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        TempString = ActiveDba(1, MainSize, 6 + ASMEClassIndex)
        Call FormatDim()
        ActiveDba(1, MainSize, 12) = TempString & Inchsign
        ActiveDba(1, MainSize, 3) = "Client specified"
        ActiveDba(1, MainSize, 5) = ""
        ActiveDba(1, MainSize, 6) = "Self centering"

        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    'headers for Gflt3 form
    Public Sub Gflt3_Headers()
        ' Same steps and columns as Gflt1_Headers.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round((Val(ActiveDba(1, MainSize, 13 + ASMEClassIndex)) * WeightFactor), 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        TempString = ActiveDba(1, MainSize, 6 + ASMEClassIndex)
        Call FormatDim()
        ActiveDba(1, MainSize, 12) = TempString & Inchsign
        ActiveDba(1, MainSize, 3) = "Client specified"
        ActiveDba(1, MainSize, 5) = ""
        ActiveDba(1, MainSize, 6) = "Self centering"


        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

#End Region

#Region "Gspr Services"

    ''' <summary>
    ''' Unlike the other entry subs, this one disables no classes, and its check column is 2 +
    ''' ASMEClassIndex. That is the first dimension column that Gspr1_Headers formats.
    ''' </summary>
    Public Sub Gspr1()
        SubTab = "Gspr1a"
        TabbCount = 1
        TabbQty = 3
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Gspr1_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Gspr1"
        End If

        DataFolder1 = "Gspr"
        Sensor1 = 2 + ASMEClassIndex
        Call LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        Call DesigBtns()
        ChkType = "U_C_Z"


        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeClass()
        Else
            Call Gspr1_Headers()
            Call GotoForm()
        End If
    End Sub

    ''' <summary>
    ''' The check column 22 + ASMEClassIndex is the same column Gspr2_Headers reads the weight from.
    ''' Classes 6 and 7 are disabled for this tab.
    ''' </summary>
    Public Sub Gspr2()
        SubTab = "Gspr2a"
        TabbCount = 2
        TabbQty = 3
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Gspr2_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Gspr2"
        End If

        DataFolder1 = "Gspr"
        Sensor1 = 22 + ASMEClassIndex
        Call LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        Call DesigBtns()
        ChkType = "U_C_Z"
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeClass()
        Else
            Call Gspr2_Headers()
            Call GotoForm()
        End If
    End Sub

    ''' <summary>
    ''' Same as Gspr2 but with tab position 3 and the Gspr3 tables. It uses the same check column
    ''' and the same disabled classes.
    ''' </summary>
    Public Sub Gspr3()
        SubTab = "Gspr3a"
        TabbCount = 3
        TabbQty = 3
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Gspr3_Imperial"
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Gspr3"
        End If

        DataFolder1 = "Gspr"
        Sensor1 = 22 + ASMEClassIndex
        Call LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        Call DesigBtns()
        ChkType = "U_C_Z"
        frmCyvibex.Btn2_6.Enabled = False
        ASMEClassEnabled(6) = False
        frmCyvibex.Btn2_7.Enabled = False
        ASMEClassEnabled(7) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeClass()
        Else
            Call Gspr3_Headers()
            Call GotoForm()
        End If
    End Sub

    'headers for Gspr1 form
    Public Sub Gspr1_Headers()
        ' Weight comes from column 25 + class index. Four formatted dimensions go to columns 34 to
        ' 37. With class index 3 the sources are columns 5, 12, 17 and 21.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round((Val(ActiveDba(1, MainSize, 25 + ASMEClassIndex)) * WeightFactor), 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        TempString = ActiveDba(1, MainSize, 2 + ASMEClassIndex)
        Call FormatDim()
        ActiveDba(1, MainSize, 34) = TempString
        TempString = ActiveDba(1, MainSize, 9 + ASMEClassIndex)
        Call FormatDim()
        ActiveDba(1, MainSize, 35) = TempString

        ' The two tests together cover every integer index: 4 or below reads column 17, and 5 or
        ' above reads column 18. This value does not shift with the class index the way the others
        ' do.
        If ASMEClassIndex < 5 Then
            TempString = ActiveDba(1, MainSize, 17)
        End If

        If ASMEClassIndex > 4 Then
            TempString = ActiveDba(1, MainSize, 18)
        End If

        Call FormatDim()
        ActiveDba(1, MainSize, 36) = TempString

        TempString = ActiveDba(1, MainSize, 18 + ASMEClassIndex)
        Call FormatDim()
        ActiveDba(1, MainSize, 37) = TempString


        ' Column 38 is always set to the fixed text "Compressed", whatever the class or size.
        ActiveDba(1, MainSize, 38) = "Compressed"


        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    'headers for Gspr2 form
    Public Sub Gspr2_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round((Val(ActiveDba(1, MainSize, 22 + ASMEClassIndex)) * WeightFactor), 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        ' The four dimensions are four consecutive columns starting at 4 × index − 1. Index 1
        ' reads columns 3 to 6 and index 5 reads 19 to 22. For indexes 1 to 5 these stay below the
        ' weight columns 23 to 27, so the two blocks never overlap.
        TempString = ActiveDba(1, MainSize, (4 * ASMEClassIndex) - 1)
        Call FormatDim()
        ActiveDba(1, MainSize, 34) = TempString
        TempString = ActiveDba(1, MainSize, 4 * ASMEClassIndex)
        Call FormatDim()
        ActiveDba(1, MainSize, 35) = TempString
        TempString = ActiveDba(1, MainSize, (4 * ASMEClassIndex) + 1)
        Call FormatDim()
        ActiveDba(1, MainSize, 36) = TempString
        TempString = ActiveDba(1, MainSize, (4 * ASMEClassIndex) + 2)
        Call FormatDim()
        ActiveDba(1, MainSize, 37) = TempString
        ActiveDba(1, MainSize, 38) = "Compressed"

        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    'headers for Gspr3 Form
    Public Sub Gspr3_Headers()
        ' Same column layout as Gspr2_Headers: weight from 22 + class index and dimensions from 4
        ' × index − 1 onward, into columns 34 to 38.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round((Val(ActiveDba(1, MainSize, 22 + ASMEClassIndex)) * WeightFactor), 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        TempString = ActiveDba(1, MainSize, (4 * ASMEClassIndex) - 1)
        Call FormatDim()
        ActiveDba(1, MainSize, 34) = TempString
        TempString = ActiveDba(1, MainSize, 4 * ASMEClassIndex)
        Call FormatDim()
        ActiveDba(1, MainSize, 35) = TempString
        TempString = ActiveDba(1, MainSize, (4 * ASMEClassIndex) + 1)
        Call FormatDim()
        ActiveDba(1, MainSize, 36) = TempString
        TempString = ActiveDba(1, MainSize, (4 * ASMEClassIndex) + 2)
        Call FormatDim()
        ActiveDba(1, MainSize, 37) = TempString
        ActiveDba(1, MainSize, 38) = "Compressed"

        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub


#End Region

#End Region


End Module
