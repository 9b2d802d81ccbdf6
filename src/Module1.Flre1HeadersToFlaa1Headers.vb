' Each Sub fills the header labels of frmCyvibex for one item type from the selected row
' ActiveDba(1, MainSize, ...), and writes fixed or derived text into further columns of that same
' row. The Subs rely on module-level state that must be set before a call: MainSize, SmallSize,
' ListCol, FaceIndex, Face, WeightFactor and the unit signs. TempString is reused as scratch for
' each weight shown. Labels 4 to 6 stack upward from the StatusStrip and Label7 sits over its
' right half, so their positions are only correct for the form size at the time of the call.
Imports VB = Microsoft.VisualBasic
Partial Module Module1
    ''' <summary>
    ''' Shows main x small size in Label1 and the flange weight in Label2. It then copies columns 6
    ''' and 5 of the SmallSize row, and column 4 of its own row, into columns 60, 61 and 64 of the
    ''' MainSize row as numbers. Labels 3 to 6 are blanked so no bolt or ring text from an earlier
    ''' item stays on screen.
    ''' </summary>
    Public Sub Flre1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        ' Math.Round(..., 2) keeps two decimals, e.g. a stored 12.3456 with WeightFactor 1 gives
        ' 12.35. A blank or non-numeric cell gives 0.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 27)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        ' Val(Trim(...)) keeps only the leading numeric part of the cell, e.g. "4.5in" becomes 4.5
        ' and a blank cell becomes 0.
        ActiveDba(1, MainSize, 60) = Val(Trim(ActiveDba(1, SmallSize, 6)))
        ActiveDba(1, MainSize, 61) = Val(Trim(ActiveDba(1, SmallSize, 5)))
        ActiveDba(1, MainSize, 62) = "Threaded reducing flange" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 63) = "Tapped blind flange"
        ActiveDba(1, MainSize, 64) = Val(Trim(ActiveDba(1, MainSize, 4)))
        ActiveDba(1, MainSize, 30) = "2 x 0.5in NPT" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 31) = "PCD" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 32) = "Holes" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 33) = "Dia" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 34) = "23*" 'addDetails of coupling sixe
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Label7 goes 8 pixels above the StatusStrip, at half its width and right-aligned with an
        ' 8-pixel margin. Width must be set before Left because Left uses it. E.g. a strip at Left
        ' 0, Top 600, Width 800 with a label Height of 20 gives Top 572, Width 400, Left 392.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Same steps as Flre1_Headers; only the text written to column 63 differs.
    ''' </summary>
    Public Sub Flre2_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 27)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        ActiveDba(1, MainSize, 60) = Val(Trim(ActiveDba(1, SmallSize, 6)))
        ActiveDba(1, MainSize, 61) = Val(Trim(ActiveDba(1, SmallSize, 5)))
        ActiveDba(1, MainSize, 62) = "Threaded reducing flange" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 63) = "Drilled blind flange"
        ActiveDba(1, MainSize, 64) = Val(Trim(ActiveDba(1, MainSize, 4)))
        ActiveDba(1, MainSize, 30) = "2 x 0.5in NPT" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 31) = "PCD" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 32) = "Holes" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 33) = "Dia" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 34) = "23*" 'addDetails of coupling sixe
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
    ''' Single-size header that also shows bolt weight and stud size. It builds hole-count and
    ''' diameter text in columns 49 and 50 from columns 20 and 25, e.g. 8 and 0.75 become "8 Holes"
    ''' and 0.75" Dia.
    ''' </summary>
    Public Sub Orif1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 27)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        ActiveDba(1, MainSize, 30) = "2 x 0.5in NPT" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 31) = "PCD" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 32) = "Holes" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 33) = "Dia" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 34) = "23*" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 49) = ActiveDba(1, MainSize, 20) & " Holes"
        ActiveDba(1, MainSize, 50) = ActiveDba(1, MainSize, 25) & """ Dia"
        ' FaceIndex offsets the column, so the bolt weight here and the stud length below come
        ' from a face-dependent column. FaceIndex 0 reads columns 39 and 22; FaceIndex 1 reads 40
        ' and 23.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, (39 + FaceIndex))) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign
        ' Label6 sits 8 pixels above the StatusStrip, Label5 above Label6 and Label4 above Label5,
        ' so the Tops must be set in this order. E.g. a strip Top of 600 with labels 20 high gives
        ' Tops 572, 544 and 516.
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 21) & """ UNC  (or M" & ActiveDba(1, MainSize, 26) & ")  x " & ActiveDba(1, MainSize, (22 + FaceIndex)) & Inchsign & " Long, plus orifice plate thickness"
        ' Labels 4 and 5 are repositioned for every face but only filled when Face is "RTJ"; for
        ' any other face they are emptied.
        If Face <> "RTJ" Then frmCyvibex.Label5.Text = ""
        frmCyvibex.Label5.Top = frmCyvibex.Label6.Top - frmCyvibex.Label5.Height - 8
        ' The column 16 value is doubled and shown without rounding, e.g. "0.19" gives 0.38.
        ' Flaa1_Headers shows the same cell as stored.
        If Face = "RTJ" Then frmCyvibex.Label5.Text = "RTJ Distance Between Flgs : " & Val(ActiveDba(1, MainSize, 16)) * 2 & Inchsign & ", plus orifice plate thickness"
        If Face <> "RTJ" Then frmCyvibex.Label4.Text = ""
        frmCyvibex.Label4.Top = frmCyvibex.Label5.Top - frmCyvibex.Label4.Height - 8
        If Face = "RTJ" Then frmCyvibex.Label4.Text = "RTJ Ring No : " & ActiveDba(1, MainSize, 15)
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Same as Orif1_Headers, except that Labels 4 and 5 are emptied for every face and never
    ''' repositioned, so they keep whatever Top an earlier call gave them.
    ''' </summary>
    Public Sub Orif2_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 27)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        ActiveDba(1, MainSize, 30) = "2 x 0.5in NPT" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 31) = "PCD" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 32) = "Holes" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 33) = "Dia" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 34) = "23*" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 49) = ActiveDba(1, MainSize, 20) & " Holes"
        ActiveDba(1, MainSize, 50) = ActiveDba(1, MainSize, 25) & """ Dia"
        TempString = Math.Round(Val(ActiveDba(1, MainSize, (39 + FaceIndex))) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 21) & """ UNC  (or M" & ActiveDba(1, MainSize, 26) & ")  x " & ActiveDba(1, MainSize, (22 + FaceIndex)) & Inchsign & " Long, plus orifice plate thickness"
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Identical in every step to Orif2_Headers.
    ''' </summary>
    Public Sub Orif3_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 27)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        ActiveDba(1, MainSize, 30) = "2 x 0.5in NPT" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 31) = "PCD" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 32) = "Holes" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 33) = "Dia" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 34) = "23*" 'addDetails of coupling sixe
        ActiveDba(1, MainSize, 49) = ActiveDba(1, MainSize, 20) & " Holes"
        ActiveDba(1, MainSize, 50) = ActiveDba(1, MainSize, 25) & """ Dia"
        TempString = Math.Round(Val(ActiveDba(1, MainSize, (39 + FaceIndex))) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 21) & """ UNC  (or M" & ActiveDba(1, MainSize, 26) & ")  x " & ActiveDba(1, MainSize, (22 + FaceIndex)) & Inchsign & " Long, plus orifice plate thickness"
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
    ''' <summary>
    ''' Like Orif1_Headers, with four differences. The flange weight is rounded to a multiple of 5,
    ''' and the stud text has no orifice plate remark. Hole and diameter text goes to columns 60 and
    ''' 61 instead of 49 and 50. The RTJ distance is shown as stored rather than doubled.
    ''' </summary>
    Public Sub Flaa1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        ' Rounds the weight to the nearest 5 units, e.g. 37.3 / 5 = 7.46 → 7 → 35. Math.Round
        ' defaults to round-half-to-even, so 62.5 gives 12.5 → 12 → 60. Val reads a blank or
        ' non-numeric cell as 0.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 27)) * WeightFactor / 5) * 5
        ' FormatDim runs between computing TempString and putting it on a label, so whatever it
        ' does takes effect before each weight is displayed.
        FormatDim()
        frmCyvibex.Label2.Text = "Flange Wt = " & TempString & " " & WeightSign
        ' The bolt weight keeps two decimals rather than the multiple-of-5 rounding used for the
        ' flange weight just above.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, (39 + FaceIndex))) * WeightFactor, 2)
        FormatDim()
        frmCyvibex.Label3.Text = "S/Bolts and Nuts = " & TempString & " " & WeightSign
        ActiveDba(1, MainSize, 60) = ActiveDba(1, MainSize, 20) & " Holes"
        ActiveDba(1, MainSize, 61) = ActiveDba(1, MainSize, 25) & """ Dia"
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        ' The cells are joined as text with no conversion, so a blank column 21, 26 or length
        ' column leaves a gap in the stud size line rather than a 0.
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 21) & """ UNC  (or M" & ActiveDba(1, MainSize, 26) & ")  x " & ActiveDba(1, MainSize, (22 + FaceIndex)) & Inchsign & " Long"
        If Face <> "RTJ" Then frmCyvibex.Label5.Text = ""
        frmCyvibex.Label5.Top = frmCyvibex.Label6.Top - frmCyvibex.Label5.Height - 8
        If Face = "RTJ" Then frmCyvibex.Label5.Text = "RTJ Distance Between Flgs : " & ActiveDba(1, MainSize, 16) & Inchsign
        If Face <> "RTJ" Then frmCyvibex.Label4.Text = ""
        frmCyvibex.Label4.Top = frmCyvibex.Label5.Top - frmCyvibex.Label4.Height - 8
        If Face = "RTJ" Then frmCyvibex.Label4.Text = "RTJ Ring No : " & ActiveDba(1, MainSize, 15)
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
    End Sub
End Module
