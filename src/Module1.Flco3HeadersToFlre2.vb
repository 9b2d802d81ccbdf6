' Fills the header labels of frmCyvibex for several flange tables from the current row of
' ActiveDba (row MainSize), and prepares the shared unit settings and table that those routines
' read. Flre1 and Flre2 choose metric or Imperial units, build the database name from ASMEClass,
' load the table, clamp MainSize to its row count and pick a default small size. They stop with an
' error if the row's column 3 is blank or "N/A"; otherwise they call Flre1_Headers or
' Flre2_Headers and then GotoForm. The *_Headers routines depend on WeightFactor, WeightSign and
' Inchsign already being set, so unit selection must come before any of them runs. The Flbx and
' Fl6b routines also write text back into the current row, so they change the table as well as the
' labels.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Module Module1

    Public Sub Flco3_Headers()

        ' With Option Strict Off, + joins these as strings: the size text from column ListCol,
        ' ListUnitsSign, Title and the ASME class.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) + ListUnitsSign + " NB " + Title + " " + ASMEClass
        ' Column 5 is stored in kg. WeightFactor is 1 for metric and 2.20462 for Imperial, so 12.5
        ' kg shows as 27.56 lb after rounding to two decimals. A blank cell reads as 0 through
        ' Val.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " + TempString + " " + WeightSign

        frmCyvibex.Label3.Text = "Weight is for a pair of flanges with bolting and joints."
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        ' Label6 sits 8 pixels above the top of the status strip.
        frmCyvibex.Label6.Top = (frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height) - 8

        ' Column 15 is divided by DimFactor, and the *100 / 100 step rounds it to two decimals.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 15)) / DimFactor * 100) / 100
        FormatDim()
        ' Chr(34) is a double quote, used as the inch mark after the UNC size. The length is
        ' followed by Inchsign, which is empty in metric.
        frmCyvibex.Label6.Text = "StudBolts :  Qty " + ActiveDba(1, MainSize, 13) + " - " + ActiveDba(1, MainSize, 14) + "" + Chr(34) + " UNC  (or M" + ActiveDba(1, MainSize, 17) + ")  x " + TempString + Inchsign + " Long"

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = (frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height) - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        ' Label7 takes half the strip's width and is right-aligned with an 8-pixel margin. For
        ' example, a strip at Left 0 with Width 800 puts Label7 at Left 392 with Width 400.
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    ''' <summary>
    ''' The title carries the API rating picked by APIRatingIndex. The flange weight comes from
    ''' column 20 and the studbolt-and-nut weight from column 22.
    ''' </summary>
    Public Sub Flbx1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) + ListUnitsSign + " NB " + Title + " " + APIRatingMenuItem(APIRatingIndex)
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 20)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " + TempString + " " + WeightSign
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 22)) * WeightFactor, 2)

        frmCyvibex.Label3.Text = "Studbolts and Nuts Wt =  " + TempString + " " + WeightSign

        ' These lines write into the loaded row itself rather than into labels. Columns 50 to 53
        ' receive caption text, and column 50 is built here from column 9 plus the inch mark, so
        ' later readers of these cells see these strings instead of the loaded data.
        ActiveDba(1, MainSize, 50) = ActiveDba(1, MainSize, 9) + Inchsign + " Min"
        ActiveDba(1, MainSize, 51) = "Holes"
        ActiveDba(1, MainSize, 52) = "Dia"
        ActiveDba(1, MainSize, 53) = "23*"

        frmCyvibex.Label6.Top = (frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height) - 8
        frmCyvibex.Label6.Text = "StudBolt Size : " + ActiveDba(1, MainSize, 12) + Chr(34) + " UNC x " + ActiveDba(1, MainSize, 14) + Inchsign + " Long"

        ' Label5 is placed above Label6 and Label4 above Label5, each with an 8-pixel gap.
        ' Label6's Top must therefore be set first, because each Top depends on the one below it.
        frmCyvibex.Label5.Top = (frmCyvibex.Label6.Top - frmCyvibex.Label5.Height) - 8
        ' This table always shows a fixed RTJ distance of 0.
        frmCyvibex.Label5.Text = "RTJ Distance Between Flgs : " + "0"

        frmCyvibex.Label4.Top = (frmCyvibex.Label5.Top - frmCyvibex.Label4.Height) - 8
        frmCyvibex.Label4.Text = "RTJ Ring No : " + ActiveDba(1, MainSize, 15)
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = (frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height) - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    Public Sub Flbx2_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) + ListUnitsSign + " NB " + Title + " " + APIRatingMenuItem(APIRatingIndex)
        ' Val reads a blank or non-numeric cell as 0, as it does in the other header routines.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 20)) * WeightFactor * 100) / 100
        FormatDim()
        frmCyvibex.Label2.Text = "Flange Wt =  " + TempString + " " + WeightSign
        ' Same rule as the flange weight above: a blank bolting weight cell reads as 0.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 22)) * WeightFactor * 100) / 100
        FormatDim()
        frmCyvibex.Label3.Text = "Studbolts and Nuts Wt =  " + TempString + " " + WeightSign
        ' Here column 50 is the fixed word "Max", whereas Flbx1 derives it from column 9.
        ActiveDba(1, MainSize, 50) = "Max"
        ActiveDba(1, MainSize, 51) = "Holes"
        ActiveDba(1, MainSize, 52) = "Dia"
        ActiveDba(1, MainSize, 53) = "23*"
        frmCyvibex.Label6.Top = (frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height) - 8
        frmCyvibex.Label6.Text = "StudBolt Size : " + ActiveDba(1, MainSize, 12) + Chr(34) + " UNC x " + ActiveDba(1, MainSize, 14) + Inchsign + " Long"
        frmCyvibex.Label5.Top = (frmCyvibex.Label6.Top - frmCyvibex.Label5.Height) - 8
        frmCyvibex.Label5.Text = "RTJ Distance Between Flgs : " + "0"
        frmCyvibex.Label4.Top = (frmCyvibex.Label5.Top - frmCyvibex.Label4.Height) - 8
        frmCyvibex.Label4.Text = "RTJ Ring No : " + ActiveDba(1, MainSize, 15)
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = (frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height) - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub

    ''' <summary>
    ''' This table uses a different column layout. Weights come from columns 38 and 41, bolt size
    ''' and length from 13 and 34, RTJ distances from 27 and 28, and the ring number from 17.
    ''' </summary>
    Public Sub Fl6b1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) + ListUnitsSign + " NB " + Title + " " + APIRatingMenuItem(APIRatingIndex)
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 38)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " + TempString + " " + WeightSign
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 41)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "Studbolts and Nuts Wt =  " + TempString + " " + WeightSign
        ActiveDba(1, MainSize, 50) = "Max"
        ActiveDba(1, MainSize, 51) = "Holes"
        ActiveDba(1, MainSize, 52) = "Dia"
        ActiveDba(1, MainSize, 53) = "23*"

        ' The inch mark is appended to the stored cells 30, 31, 42 and 43, not only to display
        ' text. In metric, Inchsign is empty and the cells stay unchanged.
        ActiveDba(1, MainSize, 30) = ActiveDba(1, MainSize, 30) + Inchsign
        ActiveDba(1, MainSize, 31) = ActiveDba(1, MainSize, 31) + Inchsign

        ActiveDba(1, MainSize, 42) = ActiveDba(1, MainSize, 42) + Inchsign
        ActiveDba(1, MainSize, 43) = ActiveDba(1, MainSize, 43) + Inchsign

        frmCyvibex.Label6.Top = (frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height) - 8
        frmCyvibex.Label6.Text = "StudBolt Size : " + ActiveDba(1, MainSize, 13) + Chr(34) + " UNC x " + ActiveDba(1, MainSize, 34) + Inchsign + " Long"
        frmCyvibex.Label5.Top = (frmCyvibex.Label6.Top - frmCyvibex.Label5.Height) - 8
        ' Two distances are shown: column 27 for ring type R and column 28 for RX, each followed
        ' by the inch mark.
        frmCyvibex.Label5.Text = "RTJ Distance Between Flgs : " + ActiveDba(1, MainSize, 27) + Inchsign + " (Ring type 'R'), or " + ActiveDba(1, MainSize, 28) + Inchsign + " (Ring type 'RX')"
        frmCyvibex.Label4.Top = (frmCyvibex.Label5.Top - frmCyvibex.Label4.Height) - 8
        frmCyvibex.Label4.Text = "RTJ Ring No : " + ActiveDba(1, MainSize, 17)
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = (frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height) - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    ''' <summary>
    ''' Works like Fl6b1, except that the flange weight comes from column 39 and column 60 is set to
    ''' "Client Specify".
    ''' </summary>
    Public Sub Fl6b2_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) + ListUnitsSign + " NB " + Title + " " + APIRatingMenuItem(APIRatingIndex)
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 39)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " + TempString + " " + WeightSign
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 41)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "Studbolts and Nuts Wt =  " + TempString + " " + WeightSign
        ActiveDba(1, MainSize, 50) = "Max"
        ActiveDba(1, MainSize, 51) = "Holes"
        ActiveDba(1, MainSize, 52) = "Dia"
        ActiveDba(1, MainSize, 53) = "23*"
        ActiveDba(1, MainSize, 60) = "Client Specify"
        ActiveDba(1, MainSize, 30) = ActiveDba(1, MainSize, 30) + Inchsign
        ActiveDba(1, MainSize, 31) = ActiveDba(1, MainSize, 31) + Inchsign
        ActiveDba(1, MainSize, 42) = ActiveDba(1, MainSize, 42) + Inchsign
        ActiveDba(1, MainSize, 43) = ActiveDba(1, MainSize, 43) + Inchsign
        frmCyvibex.Label6.Top = (frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height) - 8
        frmCyvibex.Label6.Text = "StudBolt Size : " + ActiveDba(1, MainSize, 13) + Chr(34) + " UNC x " + ActiveDba(1, MainSize, 34) + Inchsign + " Long"
        frmCyvibex.Label5.Top = (frmCyvibex.Label6.Top - frmCyvibex.Label5.Height) - 8
        frmCyvibex.Label5.Text = "RTJ Distance Between Flgs : " + ActiveDba(1, MainSize, 27) + Inchsign + " (Ring type 'R'), or " + ActiveDba(1, MainSize, 28) + Inchsign + " (Ring type 'RX')"
        frmCyvibex.Label4.Top = (frmCyvibex.Label5.Top - frmCyvibex.Label4.Height) - 8
        frmCyvibex.Label4.Text = "RTJ Ring No : " + ActiveDba(1, MainSize, 17)
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = (frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height) - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    ''' <summary>
    ''' Sets up the first of two tabs (TabbCount 1 of TabbQty 2) and then either reports an
    ''' unavailable size and class or draws the headers and shows the form.
    ''' </summary>
    Sub Flre1()

        SubTab = "Flre1a"
        SubTab = "Flre1a"
        SubSubTab = "Flre1b"
        SubSubSubTab = "Flre1c"

        TabbCount = 1
        TabbQty = 2
        MinMainSize = 5

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            ' The database name drops the last character of ASMEClass, so a class "600#" would
            ' give "Flg_Imperial_600". An empty ASMEClass makes the Mid length -1, which raises an
            ' ArgumentException.
            DataBaseName1 = "Flg_Imperial_" + Mid(ASMEClass, 1, Len(ASMEClass) - 1)

        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Flg" + Mid(ASMEClass, 1, Len(ASMEClass) - 1)

        End If
        DataFolder1 = "Flan"
        ' Sensor1 selects column 3, the cell tested below to decide whether this size exists for
        ' the class.
        Sensor1 = 3
        LoadDataBase1()
        ' If the saved size is past the last row of the newly loaded table, MainSize drops to that
        ' last row. The change is then saved, and Clicker runs before the rest of the setup.
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        ' FlreSmallSize gets a default from the band MainSize falls in: 14 gives 8, and 10 gives
        ' 6. Below 7 or above 25 no line matches, so FlreSmallSize keeps its earlier value.
        If MainSize >= 7 And MainSize <= 9 Then FlreSmallSize = 4
        If MainSize = 10 Then FlreSmallSize = 6
        If MainSize >= 11 And MainSize <= 12 Then FlreSmallSize = 7
        If MainSize >= 13 And MainSize <= 15 Then FlreSmallSize = 8
        If MainSize = 16 Then FlreSmallSize = 10
        If MainSize = 17 Then FlreSmallSize = 11
        If MainSize >= 18 And MainSize <= 20 Then FlreSmallSize = 12
        If MainSize >= 21 And MainSize <= 25 Then FlreSmallSize = 13
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "ASME Class"
        DesigBtns()
        ' ChkType is set on this tab only; Flre2 leaves it as it was.
        ChkType = "U_C_Z_M"
        ' A blank or "N/A" in column 3 marks a size not offered for this class. The routine then
        ' shows the error and returns before any header is drawn or GotoForm is called.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        End If
        Flre1_Headers()
        GotoForm()

    End Sub
    ''' <summary>
    ''' Second tab (TabbCount 2). The setup matches Flre1, but only SubTab is set and Flre2_Headers
    ''' fills the labels.
    ''' </summary>
    Sub Flre2()
        SubTab = "Flre2a"
        TabbCount = 2
        TabbQty = 2
        MinMainSize = 5
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            WeightSign = "lb"
            DataBaseName1 = "Flg_Imperial_" + Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        Else
            Inchsign = ""
            WeightFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Flg" + Mid(ASMEClass, 1, Len(ASMEClass) - 1)
        End If
        DataFolder1 = "Flan"
        Sensor1 = 3
        LoadDataBase1()
        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            SaveSettings()
            Clicker()
        End If
        If MainSize >= 7 And MainSize <= 9 Then FlreSmallSize = 4
        If MainSize = 10 Then FlreSmallSize = 6
        If MainSize >= 11 And MainSize <= 12 Then FlreSmallSize = 7
        If MainSize >= 13 And MainSize <= 15 Then FlreSmallSize = 8
        If MainSize = 16 Then FlreSmallSize = 10
        If MainSize = 17 Then FlreSmallSize = 11
        If MainSize >= 18 And MainSize <= 20 Then FlreSmallSize = 12
        If MainSize >= 21 And MainSize <= 25 Then FlreSmallSize = 13
        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "Small Size"
        frmCyvibex.Btn3.ToolTipText = "ASME Class"
        DesigBtns()
        ' This is the same column-3 check as in Flre1. On failure, neither Flre2_Headers nor
        ' GotoForm runs.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            ErrorMessageSizeClassFaceType()
            Exit Sub
        End If
        Flre2_Headers()
        GotoForm()

    End Sub
End Module
