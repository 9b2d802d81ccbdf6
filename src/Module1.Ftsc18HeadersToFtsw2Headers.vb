' Fills the header area of frmCyvibex for the selected item, one routine per table kind, by
' reading row 1 of ActiveDba at the shared MainSize index. Each routine builds the title line in
' Label1, shows a weight in Label2 taken from a table-specific column and scaled by WeightFactor,
' blanks Label3 through Label6, and docks Label7 just above the right half of StatusStrip1. The
' caller must set ActiveDba, MainSize, ListCol, the unit and weight signs, Title, Rating and
' WeightFactor first, because every routine reads these shared values and none checks them.
' Ftsc26_Headers alone writes into ActiveDba and shows no weight.
Partial Module Module1

    ''' <summary>
    ''' Reads the weight from column 6 of the selected row; the routines below differ mainly in
    ''' which column they read and in what Label7 shows.
    ''' </summary>
    Sub Ftsc18_Headers()
        ' The header joins the ListCol cell, ListUnitsSign, the literal " NB ", Title and Rating,
        ' with no separators beyond those spaces.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        ' Val yields 0 for text that does not start with a number, so a blank or non-numeric cell
        ' shows a weight of 0 instead of raising an error; for example a cell of "10" with
        ' WeightFactor 0.4536 gives 4.536, shown as 4.54.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        ' Labels 3 to 6 are blanked so text left by a previously displayed table does not stay on
        ' screen.
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = "ASME Unadopted"
        ' Places Label7 so its bottom edge sits 8 pixels above the status strip's top, using its
        ' current Height unchanged.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        ' Width must be set before Left because Left is derived from the new width; an odd strip
        ' width such as 801 gives 400.5, which converts to 400.
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        ' Right-aligns Label7 with an 8 pixel margin: a strip at Left 0 and Width 800 gives a
        ' label 400 wide at Left 392.
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Sub Ftsc19_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        ' The weight comes from column 7 here, as in Ftsc20_Headers through Ftsc23_Headers, which
        ' are identical to this routine.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 7)) * WeightFactor, 2)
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

    Sub Ftsc20_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 7)) * WeightFactor, 2)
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

    Sub Ftsc21_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 7)) * WeightFactor, 2)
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

    Sub Ftsc22_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 7)) * WeightFactor, 2)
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

    Sub Ftsc23_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 7)) * WeightFactor, 2)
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

    Sub Ftsc24_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        ' The weight comes from column 5, as in Ftsc25_Headers, which is identical to this
        ' routine.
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

    Sub Ftsc25_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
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
    ''' Shows no weight; instead it overwrites three cells of the selected row with fixed captions.
    ''' </summary>
    Sub Ftsc26_Headers()
        ' Label1 is built before the overwrites below, so if ListCol is 7, 8 or 9 the header still
        ' shows that cell's earlier value.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        ' These assignments change the shared ActiveDba data itself, so any later reader of
        ' columns 7 to 9 for this MainSize sees the captions rather than the earlier values;
        ' calling the routine again leaves them the same.
        ActiveDba(1, MainSize, 7) = "Thread Engagement"
        ActiveDba(1, MainSize, 8) = "Internal Thread"
        ActiveDba(1, MainSize, 9) = "External Thread"
        ' Label2 is cleared because this table has no weight line, and it would otherwise keep the
        ' previous table's weight.
        frmCyvibex.Label2.Text = ""
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = "ASME Unadopted"
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Sub Ftsw1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        ' The weight comes from column 13 here and in Ftsw2_Headers, which is identical to this
        ' routine.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 13)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        ' Label7 shows the shared ActivitySpecLong text rather than the fixed caption used by the
        ' Ftsc routines, so that value must be set before this runs.
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

    Sub Ftsw2_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 13)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        ' As in Ftsw1_Headers, the caption is copied from ActivitySpecLong, so a later change to
        ' that value appears only after one of these routines runs again.
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub

End Module
