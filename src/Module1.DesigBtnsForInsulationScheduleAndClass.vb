' Sets up the drop-down buttons on frmCyvibex for each kind of pipe or fitting parameter:
' insulation thickness, schedule, rating, valve class, table, PN, API rating and ASME class. Each
' routine writes option captions into the numbered sub-items BtnN_1, BtnN_2 and so on, then sets
' the parent button caption from a shared global that holds the current choice, then sets the
' matching status strip label. The insulation routines also refill two shared arrays,
' InsThkMenuItem (display text) and InsThkForCalc (millimetres), in slots 1 to 9. They then read
' InsThkIndex, which is expected to point at one of those slots. Because the Btn2, Btn3 and Btn5
' insulation routines write identical values into the same arrays, the order in which they are
' called does not change the array contents.
Partial Module Module1

    'CODE STARTS HERE
    Public Sub DesigBtn2ForInsulation()
        ' The comparison is exact and case-sensitive, so any Units value other than "Metric" takes
        ' the Imperial branch.
        If Units = "Metric" Then
            '''''ARRAY DECLARATION''''''
            InsThkMenuItem(1) = "0"
            InsThkMenuItem(2) = "25"
            InsThkMenuItem(3) = "40"
            InsThkMenuItem(4) = "50"
            InsThkMenuItem(5) = "65"
            InsThkMenuItem(6) = "75"
            InsThkMenuItem(7) = "100"
            InsThkMenuItem(8) = "150"
            InsThkMenuItem(9) = "200"

            '''''MENU ITEM DECLARATION''''''
            frmCyvibex.Btn2_1.Text = "0"
            frmCyvibex.Btn2_2.Text = "25"
            frmCyvibex.Btn2_3.Text = "40"
            frmCyvibex.Btn2_4.Text = "50"
            frmCyvibex.Btn2_5.Text = "65"
            frmCyvibex.Btn2_6.Text = "75"
            frmCyvibex.Btn2_7.Text = "100"
            frmCyvibex.Btn2_8.Text = "150"
            frmCyvibex.Btn2_9.Text = "200"

            '''''AFFECTS CALCULATION MODULE''''''
            InsThkForCalc(1) = 0
            InsThkForCalc(2) = 25
            InsThkForCalc(3) = 40
            InsThkForCalc(4) = 50
            InsThkForCalc(5) = 65
            InsThkForCalc(6) = 75
            InsThkForCalc(7) = 100
            InsThkForCalc(8) = 150
            InsThkForCalc(9) = 200
        Else ' Imperial

            '''''ARRAY DECLARATION''''''
            InsThkMenuItem(1) = "0"
            InsThkMenuItem(2) = "1"
            InsThkMenuItem(3) = "1.5"
            InsThkMenuItem(4) = "2"
            InsThkMenuItem(5) = "2.5"
            InsThkMenuItem(6) = "3"
            InsThkMenuItem(7) = "4"
            InsThkMenuItem(8) = "6"
            InsThkMenuItem(9) = "8"

            '''''MENU ITEM DECLARATION''''''
            frmCyvibex.Btn2_1.Text = "0" & Inchsign
            frmCyvibex.Btn2_2.Text = "1" & Inchsign
            frmCyvibex.Btn2_3.Text = "1.5" & Inchsign
            frmCyvibex.Btn2_4.Text = "2" & Inchsign
            frmCyvibex.Btn2_5.Text = "2.5" & Inchsign
            frmCyvibex.Btn2_6.Text = "3" & Inchsign
            frmCyvibex.Btn2_7.Text = "4" & Inchsign
            frmCyvibex.Btn2_8.Text = "6" & Inchsign
            frmCyvibex.Btn2_9.Text = "8" & Inchsign

            '''''AFFECTS CALCULATION MODULE''''''
            InsThkForCalc(1) = 0
            InsThkForCalc(2) = 25
            InsThkForCalc(3) = 38
            InsThkForCalc(4) = 51
            InsThkForCalc(5) = 64
            InsThkForCalc(6) = 76
            InsThkForCalc(7) = 102
            InsThkForCalc(8) = 152
            InsThkForCalc(9) = 203
        End If
        ' This runs after the arrays are refilled, so the caption reflects the unit system just
        ' applied. Inchsign is appended here whatever Units holds.
        frmCyvibex.Btn2.Text = InsThkMenuItem(InsThkIndex) & Inchsign
        frmCyvibex.StatusStrip_Btn2_Label.Text = "Insul Thk"
        ' The "Insul Thk 1" label appears only when the tooltip text matches this exact string, so
        ' the tooltip must already be set before this routine is called. Otherwise the label stays
        ' "Insul Thk".
        If frmCyvibex.Btn2.ToolTipText = "Pipe 1 Insulation Thickness" Then
            frmCyvibex.StatusStrip_Btn2_Label.Text = "Insul Thk 1"
        End If

    End Sub
    'CODE STARTS HERE
    Public Sub DesigBtn5ForInsulation()
        ' These are the same thickness tables as the Btn2 version, written into the same shared
        ' arrays but shown on the Btn5 sub-items.
        If Units = "Metric" Then
            '''''ARRAY DECLARATION''''''
            InsThkMenuItem(1) = "0"
            InsThkMenuItem(2) = "25"
            InsThkMenuItem(3) = "40"
            InsThkMenuItem(4) = "50"
            InsThkMenuItem(5) = "65"
            InsThkMenuItem(6) = "75"
            InsThkMenuItem(7) = "100"
            InsThkMenuItem(8) = "150"
            InsThkMenuItem(9) = "200"

            '''''MENU ITEM DECLARATION''''''
            frmCyvibex.Btn5_1.Text = "0"
            frmCyvibex.Btn5_2.Text = "25"
            frmCyvibex.Btn5_3.Text = "40"
            frmCyvibex.Btn5_4.Text = "50"
            frmCyvibex.Btn5_5.Text = "65"
            frmCyvibex.Btn5_6.Text = "75"
            frmCyvibex.Btn5_7.Text = "100"
            frmCyvibex.Btn5_8.Text = "150"
            frmCyvibex.Btn5_9.Text = "200"

            '''''AFFECTS CALCULATION MODULE''''''
            InsThkForCalc(1) = 0
            InsThkForCalc(2) = 25
            InsThkForCalc(3) = 40
            InsThkForCalc(4) = 50
            InsThkForCalc(5) = 65
            InsThkForCalc(6) = 75
            InsThkForCalc(7) = 100
            InsThkForCalc(8) = 150
            InsThkForCalc(9) = 200
        Else ' Imperial

            '''''ARRAY DECLARATION''''''
            InsThkMenuItem(1) = "0"
            InsThkMenuItem(2) = "1"
            InsThkMenuItem(3) = "1.5"
            InsThkMenuItem(4) = "2"
            InsThkMenuItem(5) = "2.5"
            InsThkMenuItem(6) = "3"
            InsThkMenuItem(7) = "4"
            InsThkMenuItem(8) = "6"
            InsThkMenuItem(9) = "8"

            '''''MENU ITEM DECLARATION''''''
            frmCyvibex.Btn5_1.Text = "0" & Inchsign
            frmCyvibex.Btn5_2.Text = "1" & Inchsign
            frmCyvibex.Btn5_3.Text = "1.5" & Inchsign
            frmCyvibex.Btn5_4.Text = "2" & Inchsign
            frmCyvibex.Btn5_5.Text = "2.5" & Inchsign
            frmCyvibex.Btn5_6.Text = "3" & Inchsign
            frmCyvibex.Btn5_7.Text = "4" & Inchsign
            frmCyvibex.Btn5_8.Text = "6" & Inchsign
            frmCyvibex.Btn5_9.Text = "8" & Inchsign

            '''''AFFECTS CALCULATION MODULE''''''
            InsThkForCalc(1) = 0
            InsThkForCalc(2) = 25
            InsThkForCalc(3) = 38
            InsThkForCalc(4) = 51
            InsThkForCalc(5) = 64
            InsThkForCalc(6) = 76
            InsThkForCalc(7) = 102
            InsThkForCalc(8) = 152
            InsThkForCalc(9) = 203
        End If
        ' Btn5 has no tooltip check, so its status label is always "Insul Thk".
        frmCyvibex.Btn5.Text = InsThkMenuItem(InsThkIndex) & Inchsign
        frmCyvibex.StatusStrip_Btn5_Label.Text = "Insul Thk"

    End Sub
    'CODE STARTS HERE
    Public Sub DesigBtn3ForInsulation()
        ' These are the same tables again, this time shown on the Btn3 sub-items.
        If Units = "Metric" Then
            '''''ARRAY DECLARATION''''''
            InsThkMenuItem(1) = "0"
            InsThkMenuItem(2) = "25"
            InsThkMenuItem(3) = "40"
            InsThkMenuItem(4) = "50"
            InsThkMenuItem(5) = "65"
            InsThkMenuItem(6) = "75"
            InsThkMenuItem(7) = "100"
            InsThkMenuItem(8) = "150"
            InsThkMenuItem(9) = "200"

            '''''MENU ITEM DECLARATION''''''
            frmCyvibex.Btn3_1.Text = "0"
            frmCyvibex.Btn3_2.Text = "25"
            frmCyvibex.Btn3_3.Text = "40"
            frmCyvibex.Btn3_4.Text = "50"
            frmCyvibex.Btn3_5.Text = "65"
            frmCyvibex.Btn3_6.Text = "75"
            frmCyvibex.Btn3_7.Text = "100"
            frmCyvibex.Btn3_8.Text = "150"
            frmCyvibex.Btn3_9.Text = "200"

            '''''AFFECTS CALCULATION MODULE''''''
            InsThkForCalc(1) = 0
            InsThkForCalc(2) = 25
            InsThkForCalc(3) = 40
            InsThkForCalc(4) = 50
            InsThkForCalc(5) = 65
            InsThkForCalc(6) = 75
            InsThkForCalc(7) = 100
            InsThkForCalc(8) = 150
            InsThkForCalc(9) = 200
        Else ' Imperial

            '''''ARRAY DECLARATION''''''
            InsThkMenuItem(1) = "0"
            InsThkMenuItem(2) = "1"
            InsThkMenuItem(3) = "1.5"
            InsThkMenuItem(4) = "2"
            InsThkMenuItem(5) = "2.5"
            InsThkMenuItem(6) = "3"
            InsThkMenuItem(7) = "4"
            InsThkMenuItem(8) = "6"
            InsThkMenuItem(9) = "8"

            '''''MENU ITEM DECLARATION''''''
            frmCyvibex.Btn3_1.Text = "0" & Inchsign
            frmCyvibex.Btn3_2.Text = "1" & Inchsign
            frmCyvibex.Btn3_3.Text = "1.5" & Inchsign
            frmCyvibex.Btn3_4.Text = "2" & Inchsign
            frmCyvibex.Btn3_5.Text = "2.5" & Inchsign
            frmCyvibex.Btn3_6.Text = "3" & Inchsign
            frmCyvibex.Btn3_7.Text = "4" & Inchsign
            frmCyvibex.Btn3_8.Text = "6" & Inchsign
            frmCyvibex.Btn3_9.Text = "8" & Inchsign

            '''''AFFECTS CALCULATION MODULE''''''
            InsThkForCalc(1) = 0
            InsThkForCalc(2) = 25
            InsThkForCalc(3) = 38
            InsThkForCalc(4) = 51
            InsThkForCalc(5) = 64
            InsThkForCalc(6) = 76
            InsThkForCalc(7) = 102
            InsThkForCalc(8) = 152
            InsThkForCalc(9) = 203
        End If
        frmCyvibex.Btn3.Text = InsThkMenuItem(InsThkIndex) & Inchsign
        ' Unlike Btn2, Btn3 always shows "Insul Thk 1" without looking at its tooltip.
        frmCyvibex.StatusStrip_Btn3_Label.Text = "Insul Thk 1"

    End Sub

    ''' <summary>
    ''' Writes 18 schedule captions to Btn3. No numeric array is filled here, so the caption text
    ''' itself is the only form of each choice that this routine provides.
    ''' </summary>
    Public Sub DesigBtn3ForSchedule()

        '''MENU ITEM DECLARATION ForASTMA106S''''
        frmCyvibex.Btn3_1.Text = "5s"
        frmCyvibex.Btn3_2.Text = "5"
        frmCyvibex.Btn3_3.Text = "10s"
        frmCyvibex.Btn3_4.Text = "10"
        frmCyvibex.Btn3_5.Text = "20"
        frmCyvibex.Btn3_6.Text = "30"
        frmCyvibex.Btn3_7.Text = "40s"
        frmCyvibex.Btn3_8.Text = "STD"
        frmCyvibex.Btn3_9.Text = "40"
        frmCyvibex.Btn3_10.Text = "60"
        frmCyvibex.Btn3_11.Text = "80s"
        frmCyvibex.Btn3_12.Text = "XS"
        frmCyvibex.Btn3_13.Text = "80"
        frmCyvibex.Btn3_14.Text = "100"
        frmCyvibex.Btn3_15.Text = "120"
        frmCyvibex.Btn3_16.Text = "140"
        frmCyvibex.Btn3_17.Text = "160"
        frmCyvibex.Btn3_18.Text = "XXS"


        ' Sch is copied to the caption unchanged, so it should hold text in the same form as one
        ' of the sub-item captions, such as "STD" or "40".
        frmCyvibex.Btn3.Text = Sch

        frmCyvibex.StatusStrip_Btn3_Label.Text = "Schedule"

    End Sub

    Public Sub DesigBtn3ForRating()
        '''MENU ITEM DECLARATION ForANSIB165S''''

        frmCyvibex.Btn3_1.Text = "2000#"
        frmCyvibex.Btn3_2.Text = "3000#"
        frmCyvibex.Btn3_3.Text = "6000#"
        frmCyvibex.Btn3_4.Text = "9000#"

        ' Rating is shown as-is and is expected to include its "#" suffix to match the sub-item
        ' captions.
        frmCyvibex.Btn3.Text = Rating

        frmCyvibex.StatusStrip_Btn3_Label.Text = "Rating"

    End Sub
    ''' <summary>
    ''' This is the same 18-item schedule list as the Btn3 and Btn4 versions, applied to the Btn2
    ''' sub-items.
    ''' </summary>
    Public Sub DesigBtn2ForSchedule()
        '''MENU ITEM DECLARATION ForASTMA106S''''
        frmCyvibex.Btn2_1.Text = "5s"
        frmCyvibex.Btn2_2.Text = "5"
        frmCyvibex.Btn2_3.Text = "10s"
        frmCyvibex.Btn2_4.Text = "10"
        frmCyvibex.Btn2_5.Text = "20"
        frmCyvibex.Btn2_6.Text = "30"
        frmCyvibex.Btn2_7.Text = "40s"
        frmCyvibex.Btn2_8.Text = "STD"
        frmCyvibex.Btn2_9.Text = "40"
        frmCyvibex.Btn2_10.Text = "60"
        frmCyvibex.Btn2_11.Text = "80s"
        frmCyvibex.Btn2_12.Text = "XS"
        frmCyvibex.Btn2_13.Text = "80"
        frmCyvibex.Btn2_14.Text = "100"
        frmCyvibex.Btn2_15.Text = "120"
        frmCyvibex.Btn2_16.Text = "140"
        frmCyvibex.Btn2_17.Text = "160"
        frmCyvibex.Btn2_18.Text = "XXS"

        frmCyvibex.Btn2.Text = Sch

        frmCyvibex.StatusStrip_Btn2_Label.Text = "Schedule"
    End Sub

    '''CODE STARTS FROM HERE'''
    Public Sub DesigBtn2ForValveClass()

        '''MENU ITEM DECLARATION ForANSIB165S''''

        frmCyvibex.Btn2_1.Text = "800#"
        frmCyvibex.Btn2_2.Text = "1500#"

        ' ValveClass is copied verbatim into the parent caption.
        frmCyvibex.Btn2.Text = ValveClass

        frmCyvibex.StatusStrip_Btn2_Label.Text = "Valve Class"

    End Sub
    Public Sub DesigBtn2ForBSTable()
        '''MENU ITEM DECLARATION ForASTMA106S''''
        frmCyvibex.Btn2_1.Text = "Table A"
        frmCyvibex.Btn2_2.Text = "Table D"
        frmCyvibex.Btn2_3.Text = "Table E"
        frmCyvibex.Btn2_4.Text = "Table F"
        frmCyvibex.Btn2_5.Text = "Table H"
        frmCyvibex.Btn2_6.Text = "Table J"
        frmCyvibex.Btn2_7.Text = "Table K"
        frmCyvibex.Btn2_8.Text = "Table R"
        frmCyvibex.Btn2_9.Text = "Table S"
        frmCyvibex.Btn2_10.Text = "Table T"

        ' Table holds only the letter, so the prefix is added here. For example, Table = "D" gives
        ' "Table D", which matches sub-item 2.
        frmCyvibex.Btn2.Text = "Table " & Table

        frmCyvibex.StatusStrip_Btn2_Label.Text = "Table"
    End Sub
    '''CODE STARTS FROM HERE '''
    Public Sub DesigBtn2ForPN()
        '''MENU ITEM DECLARATION ForASTMA106S''''

        frmCyvibex.Btn2_1.Text = "PN 2.5"
        frmCyvibex.Btn2_2.Text = "PN 6"
        frmCyvibex.Btn2_3.Text = "PN 10"
        frmCyvibex.Btn2_4.Text = "PN 16"
        frmCyvibex.Btn2_5.Text = "PN 25"
        frmCyvibex.Btn2_6.Text = "PN 40"
        frmCyvibex.Btn2_7.Text = "PN 63"
        frmCyvibex.Btn2_8.Text = "PN 100"
        frmCyvibex.Btn2_9.Text = "PN 160"
        frmCyvibex.Btn2_10.Text = "PN 250"
        frmCyvibex.Btn2_11.Text = "PN 320"
        frmCyvibex.Btn2_12.Text = "PN 400"

        ' DinClass holds only the number, and & turns it into text after the prefix. For example,
        ' 16 gives "PN 16", matching sub-item 4.
        frmCyvibex.Btn2.Text = "PN " & (DinClass)

        frmCyvibex.StatusStrip_Btn2_Label.Text = "PN"

    End Sub


    Public Sub DesigBtn2ForAPIRating()

        '''MENU ITEM DECLARATION ForASTMA106S''''
        If Units = "Imperial" Then
            frmCyvibex.Btn2_1.Text = "2000 PSI"
            frmCyvibex.Btn2_2.Text = "3000 PSI"
            frmCyvibex.Btn2_3.Text = "5000 PSI"
            frmCyvibex.Btn2_4.Text = "10000 PSI"
            frmCyvibex.Btn2_5.Text = "15000 PSI"
            frmCyvibex.Btn2_6.Text = "20000 PSI"
        End If


        If Units = "Metric" Then
            ' Each metric caption equals the Imperial psi value times 0.0069 MPa per psi. For
            ' example, 2000 psi gives 13.8 MPa and 15000 psi gives 103.5 MPa.
            frmCyvibex.Btn2_1.Text = "13.8 MPa"
            frmCyvibex.Btn2_2.Text = "20.7 MPa"
            frmCyvibex.Btn2_3.Text = "34.5 MPa"
            frmCyvibex.Btn2_4.Text = "69.0 MPa"
            frmCyvibex.Btn2_5.Text = "103.5 MPa"
            frmCyvibex.Btn2_6.Text = "138.0 MPa"
        End If

        ' APIRatingMenuItem is not filled in this routine, so it must already hold the caption
        ' text for the current units at APIRatingIndex when this runs.
        frmCyvibex.Btn2.Text = APIRatingMenuItem(APIRatingIndex)

        frmCyvibex.StatusStrip_Btn2_Label.Text = "API Rating"

    End Sub
    '''CODE STARTS FROM HERE '''
    Public Sub DesigBtn2ForRating()
        '''Rating MENU ITEM DECLARATION ForANSI B 16.5''''
        frmCyvibex.Btn2_1.Text = "2000#"
        ' These are the same four rating captions that DesigBtn3ForRating uses, here written to
        ' the Btn2 sub-items.
        frmCyvibex.Btn2_2.Text = "3000#"
        frmCyvibex.Btn2_3.Text = "6000#"
        frmCyvibex.Btn2_4.Text = "9000#"

        frmCyvibex.Btn2.Text = Rating

        frmCyvibex.StatusStrip_Btn2_Label.Text = "Rating"

    End Sub

    Public Sub DesigBtn4ForSchedule()
        '''MENU ITEM DECLARATION ForASTMA106S''''


        frmCyvibex.Btn4_1.Text = "5s"
        frmCyvibex.Btn4_2.Text = "5"
        frmCyvibex.Btn4_3.Text = "10s"
        frmCyvibex.Btn4_4.Text = "10"
        frmCyvibex.Btn4_5.Text = "20"
        frmCyvibex.Btn4_6.Text = "30"
        frmCyvibex.Btn4_7.Text = "40s"
        frmCyvibex.Btn4_8.Text = "STD"
        frmCyvibex.Btn4_9.Text = "40"
        frmCyvibex.Btn4_10.Text = "60"
        frmCyvibex.Btn4_11.Text = "80s"
        frmCyvibex.Btn4_12.Text = "XS"
        frmCyvibex.Btn4_13.Text = "80"
        frmCyvibex.Btn4_14.Text = "100"
        frmCyvibex.Btn4_15.Text = "120"
        frmCyvibex.Btn4_16.Text = "140"
        frmCyvibex.Btn4_17.Text = "160"
        frmCyvibex.Btn4_18.Text = "XXS"

        ' The caption again comes straight from the shared Sch value.
        frmCyvibex.Btn4.Text = Sch

        frmCyvibex.StatusStrip_Btn4_Label.Text = "Schedule"

    End Sub
    Public Sub DesigBtn1ForASMEClass()
        '''MENU ITEM DECLARATION ForANSIB165S''''

        frmCyvibex.Btn1_1.Text = "150#"
        frmCyvibex.Btn1_2.Text = "300#"
        frmCyvibex.Btn1_3.Text = "400#"
        frmCyvibex.Btn1_4.Text = "600#"
        frmCyvibex.Btn1_5.Text = "900#"
        frmCyvibex.Btn1_6.Text = "1500#"
        frmCyvibex.Btn1_7.Text = "2500#"

        ' ASMEClass is shown as-is and is expected to carry the "#" suffix used by the sub-item
        ' captions.
        frmCyvibex.Btn1.Text = ASMEClass

        frmCyvibex.StatusStrip_Btn1_Label.Text = "Class"

    End Sub

End Module
