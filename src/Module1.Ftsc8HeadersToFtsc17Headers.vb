' Fills the heading labels on frmCyvibex for fitting types 8 to 17 from the selected size row of
' ActiveDba, using shared module state (MainSize, SmallSize, ListCol, the unit signs, Title,
' Rating, WeightFactor). Label1 gets the size title, Label2 a weight scaled by WeightFactor and
' rounded to two decimals, Labels 3 to 6 are blanked, and Label7 is pinned above the lower right
' of StatusStrip1. Ftsc14, Ftsc15 and Ftsc17 also write text back into ActiveDba columns (9, or 14
' to 17), so any later step that reads those columns needs the matching header routine to run
' first.
Partial Module Module1
    '''''''''''''''''''''''''''''''''''''''''''''''''''''

    'Used below for the heading on the report:
    ''' <summary>
    ''' Header for fittings with a single size. Weight is read from column 6. Ftsc9 to Ftsc13 repeat
    ''' these same steps, so a layout change must be made in all of them.
    ''' </summary>
    Sub Ftsc8_Headers()
        'Done Mar7,04
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, CInt(ListCol)) & ListUnitsSign & " NB " & Title & " " & Rating
        ' Val reads only the leading number, so a blank or non-numeric cell gives a weight of 0;
        ' for example "10" with a WeightFactor of 2.2046 gives 22.046, shown as 22.05.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""

        ' Types 8 to 13 show the long activity spec in Label7, while 14 to 17 show the fixed text
        ' "ASME Unadopted".
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' The label's bottom edge sits 8 pixels above the top of the status strip, so Height must
        ' already be set before this line runs.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        ' Width must be set before this line, because Left is computed from it; for example, a
        ' strip with Left 0 and Width 800 gives a label 400 wide at Left 392, which keeps an
        ' 8-pixel gap from the right edge.
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Ftsc9_Headers()
        'Done Mar7,04
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, CInt(ListCol)) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Ftsc10_Headers()
        'Done Mar7,04
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, CInt(ListCol)) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Ftsc11_Headers()
        'Done Mar7,04
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, CInt(ListCol)) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Ftsc12_Headers()
        'Done Mar7,04
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, CInt(ListCol)) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    Sub Ftsc13_Headers()
        'Done Mar7,04
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, CInt(ListCol)) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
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
    ''' Header for a fitting with two sizes. The second size is read from row 2 of ActiveDba, with
    ''' SmallSize used as a column offset rather than a row.
    ''' </summary>
    Sub Ftsc14_Headers()
        'Done Mar7,04
        A = ActiveDba(1, 2, 1 + SmallSize)
        ' Only these six mixed-fraction strings are turned into decimals; any other value passes
        ' through unchanged. For example, "0+3/4" becomes "0.75", so the title reads like "2" &
        ' sign & " x 0.75" & sign.
        If A = "0+1/8" Then A = "0.125"
        If A = "0+1/4" Then A = "0.25"
        If A = "0+3/8" Then A = "0.375"
        If A = "0+1/2" Then A = "0.5"
        If A = "0+3/4" Then A = "0.75"
        If A = "1+1/2" Then A = "1.5"
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, CInt(ListCol)) & ListUnitsSign & " x " & A & ListUnitsSign & " NB " & Title & " " & Rating
        ' Unlike the single-size types, the weight for this type comes from column 4.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 4)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign

        ' Overwrites column 15 of the main size row with the cell at column SmallSize + 1 of that
        ' same row; for example, a SmallSize of 3 copies column 4.
        ActiveDba(1, MainSize, 15) = ActiveDba(1, MainSize, SmallSize + 1)

        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""

        frmCyvibex.Label7.Text = "ASME Unadopted"
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Same two-size title as Ftsc14, except that the small-size column offset is 2 + SmallSize,
    ''' and the weight is read from column 13.
    ''' </summary>
    Sub Ftsc15_Headers()
        'Done Mar7,04
        A = ActiveDba(1, 2, 2 + SmallSize)
        If A = "0+1/8" Then A = "0.125"
        If A = "0+1/4" Then A = "0.25"
        If A = "0+3/8" Then A = "0.375"
        If A = "0+1/2" Then A = "0.5"
        If A = "0+3/4" Then A = "0.75"
        If A = "1+1/2" Then A = "1.5"
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, CInt(ListCol)) & ListUnitsSign & " x " & A & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 13)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign 'Same weight as outsize

        ' The values in columns 4 and 12 are added and then used to derive the figure written to
        ' column 16.
        Any_x = Val(ActiveDba(1, MainSize, 4))
        Any_y = Val(ActiveDba(1, MainSize, 12))
        Any_z = Any_x + Any_y  'Assumption: Both sizes are equal in length

        ' Column 14 takes the row 3 entry at the small-size column, and column 15 takes the main
        ' row's own entry at that column.
        ActiveDba(1, MainSize, 14) = ActiveDba(1, 3, 2 + SmallSize)
        ActiveDba(1, MainSize, 15) = ActiveDba(1, MainSize, 2 + SmallSize)
        ' Adds the small-size cell to the sum above. Str puts a leading space before a
        ' non-negative number, so 50 + 30 + 20 is stored as " 100".
        ActiveDba(1, MainSize, 16) = Str(Any_z + Val(ActiveDba(1, MainSize, 2 + SmallSize)))
        ActiveDba(1, MainSize, 17) = "Across Flats"

        frmCyvibex.Label3.Text = ""

        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = "ASME Unadopted"
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' The second size here is taken from the list column of row SmallSize, so SmallSize acts as a
    ''' row index. The text is used as stored, with no fraction conversion.
    ''' </summary>
    Sub Ftsc16_Headers()
        'Done Mar7,04
        A = ActiveDba(1, SmallSize, CInt(ListCol))
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, CInt(ListCol)) & ListUnitsSign & " x " & A & ListUnitsSign & " NB " & Title & " " & Rating
        ' The weight for this type is read from column 5.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 5)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""

        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = "ASME Unadopted"
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Single-size header that reads its weight from column 8.
    ''' </summary>
    Sub Ftsc17_Headers()
        'Done Mar7,04
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, CInt(ListCol)) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 8)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        ' Column 9 of the main size row is replaced with the text "Across Flats", and whatever
        ' value it held before is lost.
        ActiveDba(1, MainSize, 9) = "Across Flats"
        frmCyvibex.Label3.Text = ""

        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = "ASME Unadopted"
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
End Module
