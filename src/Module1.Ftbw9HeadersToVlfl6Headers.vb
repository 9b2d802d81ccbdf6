' Fills the header labels of frmCyvibex for one component type per sub, reading the shared
' ActiveDba table at rows 1 and 2 for the MainSize and, where used, SmallSize entries. Each sub
' builds Label1 from the ListCol size, ListUnitsSign and Title, then shows one or two weights
' scaled by WeightFactor and rounded to two places. Unused labels are blanked, and most subs dock
' Label7 at the lower right above StatusStrip1. Several subs also write derived values back into
' ActiveDba row 1, so ActiveDba, MainSize, SmallSize and the unit globals must be set before they
' run. TempString is shared scratch space, and FormatDim is called on it between computing it and
' using it.
Partial Module Module1

    Public Sub Ftbw9_Headers()
        ' Label setup


        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & "  Sch-" & Sch
        ' The weight column moves with SmallSize, so SmallSize 3 reads column 44. Val turns blank
        ' or non-numeric text into 0, which then shows as a weight of 0.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, SmallSize + 41)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        ' These three copies run only after the weight has been read. Column 5 takes the
        ' SmallSize-dependent cell SmallSize+2, and columns 39 and 44 take row 2 column 4 for the
        ' main and small sizes.
        ActiveDba(1, MainSize, 5) = ActiveDba(1, MainSize, SmallSize + 2)
        ActiveDba(1, MainSize, 39) = ActiveDba(2, MainSize, 4)
        ActiveDba(1, MainSize, 44) = ActiveDba(2, SmallSize, 4)

        'Setup Labels
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong



        ' Label7's bottom edge sits 8 pixels above the status strip, and it spans half the strip's
        ' width. Its right edge is 8 pixels inside the strip's right edge. With the strip at Left
        ' 0 and Width 800, Width becomes 400 and Left becomes 0 + 800 - 400 - 8 = 392.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub


    Public Sub Ftbw10_Headers()


        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & "  Sch-" & Sch
        TempString = Math.Round(Val(ActiveDba(1, MainSize, SmallSize + 41)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        ' Unlike Ftbw9, the SmallSize+2 cell goes to column 39 here, and column 5 is computed
        ' below.
        ActiveDba(1, MainSize, 39) = ActiveDba(1, MainSize, SmallSize + 2)

        ' This is half the difference of row 2 column 3 between the two sizes. For example, 10 and
        ' 6 give 2. The result passes through FormatDim before it is stored in column 5, so column
        ' 5 holds whatever TempString is after that call.
        TempString = (Val(ActiveDba(2, MainSize, 3)) - Val(ActiveDba(2, SmallSize, 3))) / 2
        FormatDim()
        ActiveDba(1, MainSize, 5) = TempString

        'Setup Labels
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong



        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub


    Public Sub Ftbw11_Headers()

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & "  Sch-" & Sch
        ' This sub uses a single size with no " x " part. It shows column 12 and column 11 as two
        ' weights, and WeightSign follows the number with no space.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 12)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight Long Pattern = " & TempString & WeightSign
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 11)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "Weight Short Pattern = " & TempString & WeightSign

        'Setup Labels

        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong

        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub


    Public Sub Pipe1_Headers()

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB  Sch-" & Sch & " " & Title
        ' The weight here comes from column 7, is not multiplied by WeightFactor, and goes through
        ' FormatDim before display.
        TempString = ActiveDba(1, MainSize, 7)
        FormatDim()
        frmCyvibex.Label2.Text = "Wt =  " & TempString & " " & WeightSign
        ' Column 5 is rounded in place to 4 decimals for Imperial and 2 for Metric, so 0.123456
        ' becomes 0.1235 or 0.12. Any other Units value leaves it unchanged.
        If Units = "Imperial" Then ActiveDba(1, MainSize, 5) = Math.Round(Val(ActiveDba(1, MainSize, 5)) * 10000) / 10000
        If Units = "Metric" Then ActiveDba(1, MainSize, 5) = Math.Round(Val(ActiveDba(1, MainSize, 5)) * 100) / 100
        'Setup Labels
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong

        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub


    Public Sub Vlfl1Headers()
        ' Valve headers add ASMEClass and Face to the title and read the weight from column 11.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 11)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Valve Weight = " & TempString & WeightSign

        'Setup Labels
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
    ''' This sub matches Vlfl1Headers line for line.
    ''' </summary>
    Public Sub Vlfl2Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 11)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Valve Weight = " & TempString & WeightSign

        'Setup Labels
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong

        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub

    Public Sub Vlfl3Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 12)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Long Pattern Valve Weight = " & TempString & WeightSign
        ' The short pattern weight is always 0.8 of the column 12 value. For example, 100 with
        ' WeightFactor 1 shows 80.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 12)) * 0.8 * WeightFactor, 2)
        frmCyvibex.Label3.Text = "Short Pattern Valve Weight = " & TempString & WeightSign

        'Setup Labels
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        ' Label6 gets the same bottom-aligned Top as Label7, keeps its own Left, and carries a
        ' fixed note about where the weights come from.
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "Weight base on 'Cameron' reduced bore ball valve"
        frmCyvibex.Label7.Text = ActivitySpecLong

        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub

    'VLFL El.4
    Public Sub Vlfl4Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 11)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Valve Weight = " & TempString & WeightSign
        ' Column 13 is filled from a cell chosen by FaceIndex, so FaceIndex 1 copies column 3.
        ActiveDba(1, MainSize, 13) = ActiveDba(1, MainSize, FaceIndex + 2)
        'Setup Labels
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        ' This sub clears Label7 instead of showing ActivitySpecLong and never repositions it.
        ' Label6 holds the note instead.
        frmCyvibex.Label6.Text = "Control Dimensions are Approximate"
        frmCyvibex.Label7.Text = ""

    End Sub

    ''' <summary>
    ''' This sub is the same as Vlfl1Headers, with column 11 as the weight.
    ''' </summary>
    Public Sub Vlfl5Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 11)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Valve Weight = " & TempString & WeightSign

        'Setup Labels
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
    ''' This sub reads the weight from column 12 instead of column 11 and otherwise matches
    ''' Vlfl5Headers.
    ''' </summary>
    Public Sub Vlfl6Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 12)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Valve Weight = " & TempString & WeightSign
        'Setup Labels
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong

        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub

End Module
