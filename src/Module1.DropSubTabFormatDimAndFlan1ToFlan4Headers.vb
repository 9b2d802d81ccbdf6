' Fills the header and footer labels of frmCyvibex for the flange size selected by MainSize,
' reading the shared ActiveDba table. Flan1_Headers works out the flange weight from dimensions in
' rows 3 and 4, while Flan2, Flan3 and Flan4 read a stored weight from column 28 or 29 of row 1.
' Each Flan sub writes hole-count and hole-diameter text back into row 1, columns 48 and 49. Each
' also stacks labels 4 to 6 upward from the status strip. The FormatDim helpers round the shared
' TempString in place, so it must be set before the call and read after it.
Partial Module Module1

    ''' <summary>
    ''' Weight parts set only by Flan1_Headers: the straight hub, half of the tapered hub ring, and
    ''' the bolt-hole volume taken off the flange disc.
    ''' </summary>
    Public Flange_Parell As Object
    Public Flange_Triangle As Object
    Public Flange_Holes_wt As Object
    ''' <summary>
    ''' Dimensions loaded by Flan1_Headers through Val, so they hold Doubles once it has run and
    ''' Nothing before that. Being Object, all arithmetic on them is late-bound.
    ''' </summary>
    Public Flg_OD As Object
    Public Flg_Thk As Object
    Public Flg_Bore As Object
    Public Flg_RF_dia As Object
    Public Flg_RF_ht As Object
    Public Flg_OA_len As Object
    Public Flg_hub_len As Object
    Public Flg_taper_len As Object
    Public Flg_hub_max_dia As Object
    Public Flg_Stub_OD As Object
    Public Flg_hole_dia As Object
    Public Flg_hole_qty As Object
    Public Flg_wall_thk As Object

    ''' <summary>
    ''' Restores ActiveTab from TempTab, so TempTab must already hold the tab to return to.
    ''' </summary>
    Sub DropSubTab()
        ActiveTab = TempTab
    End Sub

    ''' <summary>
    ''' Unlike the other Flan subs, this one computes the flange weight from geometry instead of
    ''' reading a stored weight. Only this sub adds the schedule to Label1.
    ''' </summary>
    Sub Flan1_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face & " Sch-" & Sch
        Flg_OD = Val(ActiveDba(3, MainSize, 3))
        Flg_Thk = Val(ActiveDba(3, MainSize, 4))
        Flg_Bore = Val(ActiveDba(4, MainSize, 6))
        Flg_RF_dia = Val(ActiveDba(3, MainSize, 4))
        Flg_RF_ht = Val(ActiveDba(3, MainSize, 4))
        Flg_OA_len = Val(ActiveDba(3, MainSize, 4))
        ' Hub length is the column 9 value less the column 4 value.
        Flg_hub_len = Val(ActiveDba(3, MainSize, 9)) - Val(ActiveDba(3, MainSize, 4))
        Flg_taper_len = Val(ActiveDba(3, MainSize, 4))
        Flg_hub_max_dia = Val(ActiveDba(3, MainSize, 5))
        Flg_Stub_OD = Val(ActiveDba(3, MainSize, 6))
        Flg_hole_dia = Val(ActiveDba(3, MainSize, 30))
        Flg_hole_qty = Val(ActiveDba(3, MainSize, 20))
        Flg_wall_thk = Val(ActiveDba(4, MainSize, 6))
        ' Disc weight is 3.14/4 times (OD squared minus Bore squared) times Thk, divided by 1e9
        ' and multiplied by 7850. For example, OD 150, Bore 50 and Thk 20 give 314000 before
        ' scaling, 0.000314 after dividing and about 2.465 after multiplying.
        Flange_wt = (((((3.14 * (Flg_OD ^ 2)) / 4) * Flg_Thk) - (((3.14 * (Flg_Bore ^ 2)) / 4) * Flg_Thk)) / 1000000000) * 7850
        ' Straight hub: the ring between Stub OD and Bore over the hub length, scaled the same way
        ' as the disc.
        Flange_Parell = ((((((3.14 * (Flg_Stub_OD ^ 2)) / 4) * Flg_hub_len) - (((3.14 * (Flg_Bore ^ 2)) / 4) * Flg_hub_len)) / 1000000000) * 7850)
        ' Tapered hub: the ring between hub max diameter and Stub OD over the hub length, scaled
        ' the same way and then halved.
        Flange_Triangle = ((((((3.14 * (Flg_hub_max_dia ^ 2)) / 4) * Flg_hub_len) - (((3.14 * (Flg_Stub_OD ^ 2)) / 4) * Flg_hub_len)) / 1000000000) * 7850) / 2
        ' Area of one hole times flange thickness times hole count, scaled the same way as the
        ' disc.
        Flange_Holes_wt = ((((3.14 * (Flg_hole_dia ^ 2)) / 4) * Flg_Thk) * Flg_hole_qty) / 1000000000 * 7850
        Flange_wt = Flange_wt + Flange_Parell + Flange_Triangle - Flange_Holes_wt
        ' The total is disc plus both hub parts minus holes, converted by WeightFactor and rounded
        ' to 2 places.
        Flange_wt = Math.Round(Flange_wt * WeightFactor, 2)
        ' Overwrites columns 48 and 49 with display text built from columns 20 and 25, for example
        ' "8 Holes" and 0.75" Dia. Every Flan sub does the same.
        ActiveDba(1, MainSize, 48) = ActiveDba(1, MainSize, 20) & " Holes"
        ActiveDba(1, MainSize, 49) = ActiveDba(1, MainSize, 25) & Chr(34) & " Dia"
        frmCyvibex.Label2.Text = "Flange Wt =  " & Flange_wt & " " & WeightSign
        ' The bolt weight column depends on FaceIndex: with FaceIndex 1, this reads column 40 and
        ' the stud length below reads column 23.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 39 + FaceIndex)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign

        ' Label6 sits 8 pixels above the status strip, Label5 8 pixels above Label6, and Label4
        ' above Label5. Each Top uses the one set before it, so this order must be kept.
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 21) & Chr(34) & " UNC  (or M" & ActiveDba(1, MainSize, 26) & ")  x " & ActiveDba(1, MainSize, 22 + FaceIndex) & Inchsign & " Long"
        ' For faces other than RTJ, Labels 5 and 4 are cleared but still placed. RTJ shows the
        ' flange gap from column 16 and the ring number from column 15.
        If Face <> "RTJ" Then frmCyvibex.Label5.Text = ""
        frmCyvibex.Label5.Top = frmCyvibex.Label6.Top - frmCyvibex.Label5.Height - 8
        If Face = "RTJ" Then frmCyvibex.Label5.Text = "RTJ Distance Between Flgs : " & ActiveDba(1, MainSize, 16) & Inchsign
        If Face <> "RTJ" Then frmCyvibex.Label4.Text = ""
        frmCyvibex.Label4.Top = frmCyvibex.Label5.Top - frmCyvibex.Label4.Height - 8
        If Face = "RTJ" Then frmCyvibex.Label4.Text = "RTJ Ring No : " & ActiveDba(1, MainSize, 15)
        ' Label7 takes half the strip width and is set so its right edge is 8 pixels inside the
        ' strip's right edge.
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8


    End Sub

    ''' <summary>
    ''' Shows the stored weight from column 28 rather than computing it, and leaves the schedule out
    ''' of Label1.
    ''' </summary>
    Sub Flan2_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        ActiveDba(1, MainSize, 48) = ActiveDba(1, MainSize, 20) & " Holes"
        ActiveDba(1, MainSize, 49) = ActiveDba(1, MainSize, 25) & Chr(34) & " Dia"
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 28)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        TempString = CStr(Math.Round(Val(ActiveDba(1, MainSize, 39 + FaceIndex)) * WeightFactor, 2))
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign

        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 21) & Chr(34) & " UNC  (or M" & ActiveDba(1, MainSize, 26) & ")  x " & ActiveDba(1, MainSize, 22 + FaceIndex) & Inchsign & " Long"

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

    ''' <summary>
    ''' Same as Flan2_Headers except that the flange weight comes from column 29.
    ''' </summary>
    Sub Flan3_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        ActiveDba(1, MainSize, 48) = ActiveDba(1, MainSize, 20) & " Holes"
        ActiveDba(1, MainSize, 49) = ActiveDba(1, MainSize, 25) & Chr(34) & " Dia"

        TempString = Math.Round(Val(ActiveDba(1, MainSize, 29)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 39 + FaceIndex)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign

        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 21) & Chr(34) & " UNC  (or M" & ActiveDba(1, MainSize, 26) & ")  x " & ActiveDba(1, MainSize, 22 + FaceIndex) & Inchsign & " Long"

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

    ''' <summary>
    ''' Val reads only the leading number, so "12.5mm" becomes "12.5" and "abc" becomes "0";
    ''' "12.34567" becomes "12.346".
    ''' </summary>
    Sub FormatDim()
        TempString = Math.Round(Val(TempString), 3)
    End Sub
    Sub FormatDim_Zero_Dec_Places()
        ' Math.Round rounds halves to even by default, so "2.5" gives "2" and "3.5" gives "4".
        TempString = Math.Round(Val(TempString), 0)
    End Sub

    ''' <summary>
    ''' Reads the same weight column as Flan2_Headers.
    ''' </summary>
    Sub Flan4_Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face
        ActiveDba(1, MainSize, 48) = ActiveDba(1, MainSize, 20) & " Holes"
        ActiveDba(1, MainSize, 49) = ActiveDba(1, MainSize, 25) & Chr(34) & " Dia"
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 28)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 39 + FaceIndex)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign

        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        ' The doubled quote inside this literal gives the same inch mark that Chr(34) gives in the
        ' other subs.
        frmCyvibex.Label6.Text = "StudBolt Size : " & ActiveDba(1, MainSize, 21) & """ UNC  (or M" & ActiveDba(1, MainSize, 26) & ")  x " & ActiveDba(1, MainSize, 22 + FaceIndex) & Inchsign & " Long"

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
