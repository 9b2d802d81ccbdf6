' Sets the captions of a form's numbered Btn2_n buttons and its main Btn2 button, each value
' followed by the inch sign, from one of two lists. DesigBtn2ForWallThickness copies the WThk list
' into the numbered buttons in order, then shows the current wall thickness on Btn2.
' DesigBtn2ForThickness builds mnuItemNominalWeight by filtering ActiveDba rows on the current
' shape, stores the count in NominalWeightMnuItemQty and clamps NominalWeightIndex to it before
' showing the selected entry on Btn2. Both routines read and write shared module state rather than
' taking parameters, so their results depend on what that state holds at the time of the call.
Imports System.Math
Partial Module Module1

    ''' <summary>
    ''' Count of the nominal weight entries found on the last run of DesigBtn2ForThickness, used
    ''' there as the upper bound for NominalWeightIndex.
    ''' </summary>
    Public NominalWeightMnuItemQty As Object

    ''' <summary>
    ''' Copies WThk(1) to WThk(WThkQty) onto Btn2_1 to Btn2_41 in order. Entries past the 41st get
    ''' no button, and buttons past WThkQty keep their previous text, so with WThkQty = 3 only
    ''' Btn2_1 to Btn2_3 change.
    ''' </summary>
    Sub DesigBtn2ForWallThickness()

        ' Starting c at 1 puts the first thickness on Btn2_1 on every call; c then rises by one
        ' per pass, so it always equals k inside the loop.
        c = 1

        ' put welded
        For k = 1 To WThkQty
            ' Only one of these tests is true on each pass, so each pass writes exactly one
            ' button, or none once c passes 41.
            If c = 1 Then frmCyvibex.Btn2_1.Text = WThk(k) & Inchsign
            If c = 2 Then frmCyvibex.Btn2_2.Text = WThk(k) & Inchsign
            If c = 3 Then frmCyvibex.Btn2_3.Text = WThk(k) & Inchsign
            If c = 4 Then frmCyvibex.Btn2_4.Text = WThk(k) & Inchsign
            If c = 5 Then frmCyvibex.Btn2_5.Text = WThk(k) & Inchsign
            If c = 6 Then frmCyvibex.Btn2_6.Text = WThk(k) & Inchsign
            If c = 7 Then frmCyvibex.Btn2_7.Text = WThk(k) & Inchsign
            If c = 8 Then frmCyvibex.Btn2_8.Text = WThk(k) & Inchsign
            If c = 9 Then frmCyvibex.Btn2_9.Text = WThk(k) & Inchsign
            If c = 10 Then frmCyvibex.Btn2_10.Text = WThk(k) & Inchsign
            If c = 11 Then frmCyvibex.Btn2_11.Text = WThk(k) & Inchsign
            If c = 12 Then frmCyvibex.Btn2_12.Text = WThk(k) & Inchsign
            If c = 13 Then frmCyvibex.Btn2_13.Text = WThk(k) & Inchsign
            If c = 14 Then frmCyvibex.Btn2_14.Text = WThk(k) & Inchsign
            If c = 15 Then frmCyvibex.Btn2_15.Text = WThk(k) & Inchsign
            If c = 16 Then frmCyvibex.Btn2_16.Text = WThk(k) & Inchsign
            If c = 17 Then frmCyvibex.Btn2_17.Text = WThk(k) & Inchsign
            If c = 18 Then frmCyvibex.Btn2_18.Text = WThk(k) & Inchsign
            If c = 19 Then frmCyvibex.Btn2_19.Text = WThk(k) & Inchsign
            If c = 20 Then frmCyvibex.Btn2_20.Text = WThk(k) & Inchsign
            If c = 21 Then frmCyvibex.Btn2_21.Text = WThk(k) & Inchsign
            If c = 22 Then frmCyvibex.Btn2_22.Text = WThk(k) & Inchsign
            If c = 23 Then frmCyvibex.Btn2_23.Text = WThk(k) & Inchsign
            If c = 24 Then frmCyvibex.Btn2_24.Text = WThk(k) & Inchsign
            If c = 25 Then frmCyvibex.Btn2_25.Text = WThk(k) & Inchsign
            If c = 26 Then frmCyvibex.Btn2_26.Text = WThk(k) & Inchsign
            If c = 27 Then frmCyvibex.Btn2_27.Text = WThk(k) & Inchsign
            If c = 28 Then frmCyvibex.Btn2_28.Text = WThk(k) & Inchsign
            If c = 29 Then frmCyvibex.Btn2_29.Text = WThk(k) & Inchsign
            If c = 30 Then frmCyvibex.Btn2_30.Text = WThk(k) & Inchsign
            If c = 31 Then frmCyvibex.Btn2_31.Text = WThk(k) & Inchsign
            If c = 32 Then frmCyvibex.Btn2_32.Text = WThk(k) & Inchsign
            If c = 33 Then frmCyvibex.Btn2_33.Text = WThk(k) & Inchsign
            If c = 34 Then frmCyvibex.Btn2_34.Text = WThk(k) & Inchsign
            If c = 35 Then frmCyvibex.Btn2_35.Text = WThk(k) & Inchsign
            If c = 36 Then frmCyvibex.Btn2_36.Text = WThk(k) & Inchsign
            If c = 37 Then frmCyvibex.Btn2_37.Text = WThk(k) & Inchsign
            If c = 38 Then frmCyvibex.Btn2_38.Text = WThk(k) & Inchsign
            If c = 39 Then frmCyvibex.Btn2_39.Text = WThk(k) & Inchsign
            If c = 40 Then frmCyvibex.Btn2_40.Text = WThk(k) & Inchsign
            If c = 41 Then frmCyvibex.Btn2_41.Text = WThk(k) & Inchsign
            c = c + 1
        Next k

        ' The main button shows PipeWallThk, which is not required to be one of the listed values,
        ' and the status label names the list now on the buttons.
        frmCyvibex.Btn2.Text = PipeWallThk & Inchsign
        frmCyvibex.StatusStrip_Btn2_Label.Text = "Wall Thickness"

    End Sub

    Sub DesigBtn2ForWallThickness_Deleatable()




    End Sub

    ''' <summary>
    ''' Lists the nominal weight values of the currently selected shape on the numbered buttons and
    ''' shows the selected one on Btn2.
    ''' </summary>
    Sub DesigBtn2ForThickness()


        ' Blanking entries 1 to 50 keeps values from an earlier shape out of the new list, since
        ' the button updates below skip only empty entries.
        For j = 1 To 50
            mnuItemNominalWeight(j) = ""
        Next j
        ' sc is the next free slot in mnuItemNominalWeight, so matches are packed from slot 1 with
        ' no gaps.
        sc = 1
        'Welded Nominal Weight
        For i = 1 To LineQtyDbase1
            ' A row matches when its first column equals the current shape, and its second column
            ' is appended. If rows 4, 7 and 9 match, slots 1 to 3 are filled and sc ends at 4.
            If ActiveDba(1, i, 1) = Shape(ShapeIndex) Then
                mnuItemNominalWeight(sc) = ActiveDba(1, i, 2)
                sc = sc + 1
            End If
        Next i

        ' The count is sc - 1, so 3 in that example. A stored index of 5 would then be lowered to
        ' 3, keeping it within the filled slots; with no matching rows the count and the index
        ' both become 0.
        NominalWeightMnuItemQty = sc - 1
        If NominalWeightIndex > NominalWeightMnuItemQty Then
            NominalWeightIndex = NominalWeightMnuItemQty
        End If

        ' Only non-empty slots overwrite a button, so buttons past the count keep their previous
        ' captions. Only slots 1 to 37 are shown here, although 50 slots are cleared.
        If mnuItemNominalWeight(1) <> "" Then
            frmCyvibex.Btn2_1.Text = mnuItemNominalWeight(1) & Inchsign
        End If
        If mnuItemNominalWeight(2) <> "" Then
            frmCyvibex.Btn2_2.Text = mnuItemNominalWeight(2) & Inchsign
        End If
        If mnuItemNominalWeight(3) <> "" Then
            frmCyvibex.Btn2_3.Text = mnuItemNominalWeight(3) & Inchsign
        End If
        If mnuItemNominalWeight(4) <> "" Then
            frmCyvibex.Btn2_4.Text = mnuItemNominalWeight(4) & Inchsign
        End If
        If mnuItemNominalWeight(5) <> "" Then
            frmCyvibex.Btn2_5.Text = mnuItemNominalWeight(5) & Inchsign
        End If
        If mnuItemNominalWeight(6) <> "" Then
            frmCyvibex.Btn2_6.Text = mnuItemNominalWeight(6) & Inchsign
        End If
        If mnuItemNominalWeight(7) <> "" Then
            frmCyvibex.Btn2_7.Text = mnuItemNominalWeight(7) & Inchsign
        End If
        If mnuItemNominalWeight(8) <> "" Then
            frmCyvibex.Btn2_8.Text = mnuItemNominalWeight(8) & Inchsign
        End If
        If mnuItemNominalWeight(9) <> "" Then
            frmCyvibex.Btn2_9.Text = mnuItemNominalWeight(9) & Inchsign
        End If
        If mnuItemNominalWeight(10) <> "" Then
            frmCyvibex.Btn2_10.Text = mnuItemNominalWeight(10) & Inchsign
        End If
        If mnuItemNominalWeight(11) <> "" Then
            frmCyvibex.Btn2_11.Text = mnuItemNominalWeight(11) & Inchsign
        End If
        If mnuItemNominalWeight(12) <> "" Then
            frmCyvibex.Btn2_12.Text = mnuItemNominalWeight(12) & Inchsign
        End If
        If mnuItemNominalWeight(13) <> "" Then
            frmCyvibex.Btn2_13.Text = mnuItemNominalWeight(13) & Inchsign
        End If
        If mnuItemNominalWeight(14) <> "" Then
            frmCyvibex.Btn2_14.Text = mnuItemNominalWeight(14) & Inchsign
        End If
        If mnuItemNominalWeight(15) <> "" Then
            frmCyvibex.Btn2_15.Text = mnuItemNominalWeight(15) & Inchsign
        End If
        If mnuItemNominalWeight(16) <> "" Then
            frmCyvibex.Btn2_16.Text = mnuItemNominalWeight(16) & Inchsign
        End If
        If mnuItemNominalWeight(17) <> "" Then
            frmCyvibex.Btn2_17.Text = mnuItemNominalWeight(17) & Inchsign
        End If
        If mnuItemNominalWeight(18) <> "" Then
            frmCyvibex.Btn2_18.Text = mnuItemNominalWeight(18) & Inchsign
        End If
        If mnuItemNominalWeight(19) <> "" Then
            frmCyvibex.Btn2_19.Text = mnuItemNominalWeight(19) & Inchsign
        End If
        If mnuItemNominalWeight(20) <> "" Then
            frmCyvibex.Btn2_20.Text = mnuItemNominalWeight(20) & Inchsign
        End If
        If mnuItemNominalWeight(21) <> "" Then
            frmCyvibex.Btn2_21.Text = mnuItemNominalWeight(21) & Inchsign
        End If
        If mnuItemNominalWeight(22) <> "" Then
            frmCyvibex.Btn2_22.Text = mnuItemNominalWeight(22) & Inchsign
        End If
        If mnuItemNominalWeight(23) <> "" Then
            frmCyvibex.Btn2_23.Text = mnuItemNominalWeight(23) & Inchsign
        End If
        If mnuItemNominalWeight(24) <> "" Then
            frmCyvibex.Btn2_24.Text = mnuItemNominalWeight(24) & Inchsign
        End If
        If mnuItemNominalWeight(25) <> "" Then
            frmCyvibex.Btn2_25.Text = mnuItemNominalWeight(25) & Inchsign
        End If
        If mnuItemNominalWeight(26) <> "" Then
            frmCyvibex.Btn2_26.Text = mnuItemNominalWeight(26) & Inchsign
        End If
        If mnuItemNominalWeight(27) <> "" Then
            frmCyvibex.Btn2_27.Text = mnuItemNominalWeight(27) & Inchsign
        End If
        If mnuItemNominalWeight(28) <> "" Then
            frmCyvibex.Btn2_28.Text = mnuItemNominalWeight(28) & Inchsign
        End If
        If mnuItemNominalWeight(29) <> "" Then
            frmCyvibex.Btn2_29.Text = mnuItemNominalWeight(29) & Inchsign
        End If
        If mnuItemNominalWeight(30) <> "" Then
            frmCyvibex.Btn2_30.Text = mnuItemNominalWeight(30) & Inchsign
        End If
        If mnuItemNominalWeight(31) <> "" Then
            frmCyvibex.Btn2_31.Text = mnuItemNominalWeight(31) & Inchsign
        End If
        If mnuItemNominalWeight(32) <> "" Then
            frmCyvibex.Btn2_32.Text = mnuItemNominalWeight(32) & Inchsign
        End If
        If mnuItemNominalWeight(33) <> "" Then
            frmCyvibex.Btn2_33.Text = mnuItemNominalWeight(33) & Inchsign
        End If
        If mnuItemNominalWeight(34) <> "" Then
            frmCyvibex.Btn2_34.Text = mnuItemNominalWeight(34) & Inchsign
        End If
        If mnuItemNominalWeight(35) <> "" Then
            frmCyvibex.Btn2_35.Text = mnuItemNominalWeight(35) & Inchsign
        End If
        If mnuItemNominalWeight(36) <> "" Then
            frmCyvibex.Btn2_36.Text = mnuItemNominalWeight(36) & Inchsign
        End If
        If mnuItemNominalWeight(37) <> "" Then
            frmCyvibex.Btn2_37.Text = mnuItemNominalWeight(37) & Inchsign
        End If

        ' Shows the entry at the clamped index, so Btn2 names one of the listed values whenever
        ' NominalWeightIndex lies between 1 and the count.
        frmCyvibex.Btn2.Text = mnuItemNominalWeight(NominalWeightIndex) & Inchsign

    End Sub

End Module
