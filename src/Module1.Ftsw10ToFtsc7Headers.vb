' Opens the data sheet for the current fitting type and size or shows an error, then fills the
' header labels. Each Ftsw routine sets shared module state (tab ids, unit display values,
' database name built from Rating), loads that database and pulls MainSize back to the last row it
' holds. It then sets button tooltips and disables some rating buttons. If the selected row has
' data in the Sensor1 column, it calls the matching header routine and GotoForm. The Ftsc header
' routines write Label1, Label2 and Label7 from the loaded row and clear Label3 to Label6.
Partial Module Module1

#Region " FTSW "

    Public Sub Ftsw10()

        ' MinMainSize is 6 here and in Ftsw11 and Ftsw12, 4 in Ftsw13 and 3 in Ftsw14.
        SubTab = "Ftsw10a" : TabbCount = 10 : TabbQty = 14 : MinMainSize = 6

        If Units = "Imperial" Then
            ' Both branches build the same DataBaseName1; only the inch sign, weight factor and
            ' unit label differ. Mid drops the last three characters of Rating, so "ABCDEF" gives
            ' "Ftsw10ABC". Rating must be at least three characters long, since a negative length
            ' makes Mid throw.
            Inchsign = """" : WeightFactor = 2.20462 : WeightSign = "lb" : DataBaseName1 = "Ftsw10" & Mid(Rating, 1, Len(Rating) - 3)
        Else
            Inchsign = "" : WeightFactor = 1 : WeightSign = "kg" : DataBaseName1 = "Ftsw10" & Mid(Rating, 1, Len(Rating) - 3)
        End If

        ' Sensor1 is the ActiveDba column checked below to decide whether the selected size
        ' exists. The three-button layouts here and in Ftsw11 and Ftsw12 use column 3; the
        ' two-button layouts in Ftsw13 and Ftsw14 use column 2.
        DataFolder1 = "Ftsw" : Sensor1 = 3

        LoadDataBase1()

        ' This check runs after LoadDataBase1, so it compares against the row count of the
        ' database just loaded. For example, if MainSize is 12 and the file has 9 rows, MainSize
        ' becomes 9. SaveSettings and Clicker run only when this clamp happens.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings() : Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z_M"

        ' Each disabled rating button has its RatingEnabled flag cleared in the same statement,
        ' keeping the two in step. These lines run after DesigBtns, so they are the last button
        ' settings applied here.
        frmCyvibex.Btn3_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn3_3.Enabled = False : RatingEnabled(3) = False
        frmCyvibex.Btn3_4.Enabled = False : RatingEnabled(4) = False

        ' An empty cell or the text "N/A" counts as unavailable. In that case the routine shows
        ' the size/rating error and skips both the headers and GotoForm.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
        Else
            Ftsw10_Headers()
            GotoForm()
        End If

    End Sub

    ''' <summary>
    ''' Same flow as Ftsw10, except rating button 3 stays enabled.
    ''' </summary>
    Public Sub Ftsw11()

        SubTab = "Ftsw11a" : TabbCount = 11 : TabbQty = 14 : MinMainSize = 6

        If Units = "Imperial" Then
            Inchsign = """" : WeightFactor = 2.20462 : WeightSign = "lb" : DataBaseName1 = "Ftsw11" & Mid(Rating, 1, Len(Rating) - 3)
        Else
            Inchsign = "" : WeightFactor = 1 : WeightSign = "kg" : DataBaseName1 = "Ftsw11" & Mid(Rating, 1, Len(Rating) - 3)
        End If

        DataFolder1 = "Ftsw" : Sensor1 = 3

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings() : Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z_M"

        frmCyvibex.Btn3_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False : RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
        Else
            Ftsw11_Headers()
            GotoForm()
        End If

    End Sub

    Public Sub Ftsw12()

        SubTab = "Ftsw12a" : TabbCount = 12 : TabbQty = 14 : MinMainSize = 6

        If Units = "Imperial" Then
            Inchsign = """" : WeightFactor = 2.20462 : WeightSign = "lb" : DataBaseName1 = "Ftsw12" & Mid(Rating, 1, Len(Rating) - 3)
        Else
            Inchsign = "" : WeightFactor = 1 : WeightSign = "kg" : DataBaseName1 = "Ftsw12" & Mid(Rating, 1, Len(Rating) - 3)
        End If

        DataFolder1 = "Ftsw" : Sensor1 = 3

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings() : Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z_M"

        frmCyvibex.Btn3_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn3_4.Enabled = False : RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
        Else
            Ftsw12_Headers()
            GotoForm()
        End If

    End Sub

    ''' <summary>
    ''' Uses a two-button layout (Size, Rating), so the rating buttons are in the Btn2 group and
    ''' ChkType leaves out the "_M" part.
    ''' </summary>
    Public Sub Ftsw13()

        SubTab = "Ftsw13a" : TabbCount = 13 : TabbQty = 14 : MinMainSize = 4

        If Units = "Imperial" Then
            Inchsign = """" : WeightFactor = 2.20462 : WeightSign = "lb" : DataBaseName1 = "Ftsw13" & Mid(Rating, 1, Len(Rating) - 3)
        Else
            Inchsign = "" : WeightFactor = 1 : WeightSign = "kg" : DataBaseName1 = "Ftsw13" & Mid(Rating, 1, Len(Rating) - 3)
        End If

        DataFolder1 = "Ftsw" : Sensor1 = 2

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings() : Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z"

        frmCyvibex.Btn2_1.Enabled = False : RatingEnabled(1) = False
        frmCyvibex.Btn2_4.Enabled = False : RatingEnabled(4) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
        Else
            Ftsw13_Headers()
            GotoForm()
        End If

    End Sub

    ''' <summary>
    ''' Unlike Ftsw10 to Ftsw13, the database name here differs by unit system, and Mid drops only
    ''' the last character of Rating. For example, "ABCD" in Imperial gives
    ''' "Ftsw1_Socketwelded_90_Deg_Elbow_ABC_Inches".
    ''' </summary>
    Public Sub Ftsw14()

        SubTab = "Ftsw14a" : TabbCount = 14 : TabbQty = 14 : MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = """" : WeightFactor = 2.20462 : WeightSign = "lb" : DataBaseName1 = "Ftsw1_Socketwelded_90_Deg_Elbow_" & Mid(Rating, 1, Len(Rating) - 1) & "_Inches"
        Else
            Inchsign = "" : WeightFactor = 1 : WeightSign = "kg" : DataBaseName1 = "Ftsw1_Socketwelded_90_Deg_Elbow_" & Mid(Rating, 1, Len(Rating) - 1) & "_Millimetres"
        End If

        DataFolder1 = "Ftsw" : Sensor1 = 2

        LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings() : Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Rating"

        DesigBtns()

        ChkType = "U_R_Z"

        ' Only rating button 1 is disabled for this type.
        frmCyvibex.Btn2_1.Enabled = False : RatingEnabled(1) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeRating()
        Else
            Ftsw14_Headers()
            GotoForm()
        End If

    End Sub

#End Region

#Region " FTSC1 to FTSC7 Headers"

    ''' <summary>
    ''' Ftsc1 to Ftsc4 read the weight from column 8 of the current row. Ftsc5 to Ftsc7 read it from
    ''' column 5. Otherwise the seven routines behave the same.
    ''' </summary>
    Public Sub Ftsc1_Headers()
        ' Label1 joins the size text from column ListCol, the units sign, " NB ", Title and
        ' Rating.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        ' Val turns the weight text into a number, giving 0 for text that doesn't start with a
        ' number. Multiplying by WeightFactor converts to pounds when Imperial is set. For
        ' example, 1.5 kg becomes 1.5 × 2.20462 = 3.30693, which rounds to 3.31.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 8)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        ' Clearing Label3 to Label6 removes any text left by a previous fitting's header routine.
        frmCyvibex.Label3.Text = "" : frmCyvibex.Label4.Text = "" : frmCyvibex.Label5.Text = "" : frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Places Label7 8 pixels above the top edge of the status strip.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        ' Width is half the strip's width. For example, a strip 800 wide gives a label 400 wide.
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        ' Right-aligns Label7 with an 8-pixel margin. With the strip at Left 0 and Width 800, Left
        ' becomes 800 − 400 − 8 = 392. Width must be set before this line, because Left uses it.
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Public Sub Ftsc2_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 8)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = "" : frmCyvibex.Label4.Text = "" : frmCyvibex.Label5.Text = "" : frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Public Sub Ftsc3_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 8)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = "" : frmCyvibex.Label4.Text = "" : frmCyvibex.Label5.Text = "" : frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Public Sub Ftsc4_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 8)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = "" : frmCyvibex.Label4.Text = "" : frmCyvibex.Label5.Text = "" : frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Public Sub Ftsc5_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        ' Column 5, not 8, holds the weight for Ftsc5, Ftsc6 and Ftsc7.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = "" : frmCyvibex.Label4.Text = "" : frmCyvibex.Label5.Text = "" : frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Public Sub Ftsc6_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = "" : frmCyvibex.Label4.Text = "" : frmCyvibex.Label5.Text = "" : frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    ''' <summary>
    ''' Last of the column-5 weight routines; its label layout matches Ftsc1.
    ''' </summary>
    Public Sub Ftsc7_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = "" : frmCyvibex.Label4.Text = "" : frmCyvibex.Label5.Text = "" : frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

#End Region

End Module
