' Fills and refreshes the drop-down option buttons on frmCyvibex from module-level state.
' PaintBtn5 and PaintBtn6 size the status strip labels to the buttons, reveal option items that
' have text, and check the item matching a stored setting. The stored setting is chosen by the
' parent button's ToolTipText. DesigBtn1ForFluid and DesigBtn1ForStructuralPipeSize write Btn1's
' option texts and caption, one from Fluid and the other from the ActiveDba table. Since the paint
' routines decide visibility from Text alone, option texts must be assigned before painting for
' new items to appear.
Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Module Module1
    'SHARED VARIABLES BETWEEN MODULES
    ''' <summary>
    ''' Shows the Btn5 options that have text and checks the one matching the current setting.
    ''' Nothing here hides or unchecks a button, so any earlier visibility or check state is kept.
    ''' </summary>
    Public Sub PaintBtn5()
        ' Every status strip label is set to its button's current width so the label columns line
        ' up under the buttons. PaintBtn6 repeats the same six assignments.
        frmCyvibex.StatusStrip_Btn1_Label.Width = frmCyvibex.Btn1.Width
        frmCyvibex.StatusStrip_Btn2_Label.Width = frmCyvibex.Btn2.Width
        frmCyvibex.StatusStrip_Btn3_Label.Width = frmCyvibex.Btn3.Width
        frmCyvibex.StatusStrip_Btn4_Label.Width = frmCyvibex.Btn4.Width
        frmCyvibex.StatusStrip_Btn5_Label.Width = frmCyvibex.Btn5.Width
        frmCyvibex.StatusStrip_Btn6_Label.Width = frmCyvibex.Btn6.Width

        ' An item with empty Text is simply skipped. For example, if only Btn5_1 to Btn5_4 have
        ' text, items 5 to 9 keep whatever Visible value they already had.
        If frmCyvibex.Btn5_1.Text <> "" Then
            frmCyvibex.Btn5_1.Visible = True
        End If
        If frmCyvibex.Btn5_2.Text <> "" Then
            frmCyvibex.Btn5_2.Visible = True
        End If
        If frmCyvibex.Btn5_3.Text <> "" Then
            frmCyvibex.Btn5_3.Visible = True
        End If
        If frmCyvibex.Btn5_4.Text <> "" Then
            frmCyvibex.Btn5_4.Visible = True
        End If
        If frmCyvibex.Btn5_5.Text <> "" Then
            frmCyvibex.Btn5_5.Visible = True
        End If
        If frmCyvibex.Btn5_6.Text <> "" Then
            frmCyvibex.Btn5_6.Visible = True
        End If
        If frmCyvibex.Btn5_7.Text <> "" Then
            frmCyvibex.Btn5_7.Visible = True
        End If
        If frmCyvibex.Btn5_8.Text <> "" Then
            frmCyvibex.Btn5_8.Visible = True
        End If
        If frmCyvibex.Btn5_9.Text <> "" Then
            frmCyvibex.Btn5_9.Visible = True
        End If

        ' ToolTipText must equal this string exactly for InsThkIndex to be applied. Values 1 to 9
        ' check Btn5_1 to Btn5_9 in order, and any other value checks nothing.
        If frmCyvibex.Btn5.ToolTipText = "Insulation Thickness" Then
            If InsThkIndex = 1 Then frmCyvibex.Btn5_1.Checked = True
            If InsThkIndex = 2 Then frmCyvibex.Btn5_2.Checked = True
            If InsThkIndex = 3 Then frmCyvibex.Btn5_3.Checked = True
            If InsThkIndex = 4 Then frmCyvibex.Btn5_4.Checked = True
            If InsThkIndex = 5 Then frmCyvibex.Btn5_5.Checked = True
            If InsThkIndex = 6 Then frmCyvibex.Btn5_6.Checked = True
            If InsThkIndex = 7 Then frmCyvibex.Btn5_7.Checked = True
            If InsThkIndex = 8 Then frmCyvibex.Btn5_8.Checked = True
            If InsThkIndex = 9 Then frmCyvibex.Btn5_9.Checked = True
        End If

        ' Items 1 to 7 are matched against fixed class strings, so ASMEClass2 = "600#" checks
        ' Btn5_4. Items 8 and 9 are matched against their own Text, and only when that Text is
        ' non-empty. If an item 8 or 9 text repeats one of the fixed strings, two items end up
        ' checked.
        If frmCyvibex.Btn5.ToolTipText = "Pipe 2 ASME Class" Then
            If ASMEClass2 = "150#" Then frmCyvibex.Btn5_1.Checked = True
            If ASMEClass2 = "300#" Then frmCyvibex.Btn5_2.Checked = True
            If ASMEClass2 = "400#" Then frmCyvibex.Btn5_3.Checked = True
            If ASMEClass2 = "600#" Then frmCyvibex.Btn5_4.Checked = True
            If ASMEClass2 = "900#" Then frmCyvibex.Btn5_5.Checked = True
            If ASMEClass2 = "1500#" Then frmCyvibex.Btn5_6.Checked = True
            If ASMEClass2 = "2500#" Then frmCyvibex.Btn5_7.Checked = True
            If frmCyvibex.Btn5_8.Text <> "" AndAlso ASMEClass2 = frmCyvibex.Btn5_8.Text Then frmCyvibex.Btn5_8.Checked = True
            If frmCyvibex.Btn5_9.Text <> "" AndAlso ASMEClass2 = frmCyvibex.Btn5_9.Text Then frmCyvibex.Btn5_9.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Mirrors PaintBtn5 for the Btn6 items but has only one setting to apply. With any tooltip
    ''' other than the one tested below, items are revealed and none is checked.
    ''' </summary>
    Public Sub PaintBtn6()
        frmCyvibex.StatusStrip_Btn1_Label.Width = frmCyvibex.Btn1.Width
        frmCyvibex.StatusStrip_Btn2_Label.Width = frmCyvibex.Btn2.Width
        frmCyvibex.StatusStrip_Btn3_Label.Width = frmCyvibex.Btn3.Width
        frmCyvibex.StatusStrip_Btn4_Label.Width = frmCyvibex.Btn4.Width
        frmCyvibex.StatusStrip_Btn5_Label.Width = frmCyvibex.Btn5.Width
        frmCyvibex.StatusStrip_Btn6_Label.Width = frmCyvibex.Btn6.Width
        If frmCyvibex.Btn6_1.Text <> "" Then
            frmCyvibex.Btn6_1.Visible = True
        End If
        If frmCyvibex.Btn6_2.Text <> "" Then
            frmCyvibex.Btn6_2.Visible = True
        End If
        If frmCyvibex.Btn6_3.Text <> "" Then
            frmCyvibex.Btn6_3.Visible = True
        End If
        If frmCyvibex.Btn6_4.Text <> "" Then
            frmCyvibex.Btn6_4.Visible = True
        End If
        If frmCyvibex.Btn6_5.Text <> "" Then
            frmCyvibex.Btn6_5.Visible = True
        End If
        If frmCyvibex.Btn6_6.Text <> "" Then
            frmCyvibex.Btn6_6.Visible = True
        End If
        If frmCyvibex.Btn6_7.Text <> "" Then
            frmCyvibex.Btn6_7.Visible = True
        End If
        If frmCyvibex.Btn6_8.Text <> "" Then
            frmCyvibex.Btn6_8.Visible = True
        End If
        If frmCyvibex.Btn6_9.Text <> "" Then
            frmCyvibex.Btn6_9.Visible = True
        End If
        ' InsThk2Index values 1 to 9 check Btn6_1 to Btn6_9, and any other value leaves every
        ' item's Checked state as it was.
        If frmCyvibex.Btn6.ToolTipText = "Pipe 2 Insulation Thickness" Then
            If InsThk2Index = 1 Then frmCyvibex.Btn6_1.Checked = True
            If InsThk2Index = 2 Then frmCyvibex.Btn6_2.Checked = True
            If InsThk2Index = 3 Then frmCyvibex.Btn6_3.Checked = True
            If InsThk2Index = 4 Then frmCyvibex.Btn6_4.Checked = True
            If InsThk2Index = 5 Then frmCyvibex.Btn6_5.Checked = True
            If InsThk2Index = 6 Then frmCyvibex.Btn6_6.Checked = True
            If InsThk2Index = 7 Then frmCyvibex.Btn6_7.Checked = True
            If InsThk2Index = 8 Then frmCyvibex.Btn6_8.Checked = True
            If InsThk2Index = 9 Then frmCyvibex.Btn6_9.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Only the first two option texts are written, and Btn1_3 onward keep their earlier text. The
    ''' caption shows the current Fluid value, and the status label gives the column its heading.
    ''' </summary>
    Public Sub DesigBtn1ForFluid()
        frmCyvibex.Btn1.Width = 110
        frmCyvibex.Btn1_1.Text = "Water"
        frmCyvibex.Btn1_2.Text = "Medium Oil"
        frmCyvibex.Btn1.Text = Fluid
        frmCyvibex.StatusStrip_Btn1_Label.Text = "Fluid"
    End Sub
    ''' <summary>
    ''' c is the module-level counter shared with other code. It is reset to 1 here and is left at
    ''' one past the last column read when the loop ends.
    ''' </summary>
    Public Sub DesigBtn1ForStructuralPipeSize()
        Dim ColCter As Object
        c = 1
        ' Row 1 of ActiveDba is read from column 4 up to LineQtyDbase1, so column 4 goes to Btn1_1
        ' and column 23 to Btn1_20. Columns past 23 still advance c but match no item. If
        ' LineQtyDbase1 is below 4 the loop does not run, and items beyond the column count keep
        ' their old text.
        For ColCter = 4 To LineQtyDbase1 Step 1
            If c = 1 Then
                frmCyvibex.Btn1_1.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 2 Then
                frmCyvibex.Btn1_2.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 3 Then
                frmCyvibex.Btn1_3.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 4 Then
                frmCyvibex.Btn1_4.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 5 Then
                frmCyvibex.Btn1_5.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 6 Then
                frmCyvibex.Btn1_6.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 7 Then
                frmCyvibex.Btn1_7.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 8 Then
                frmCyvibex.Btn1_8.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 9 Then
                frmCyvibex.Btn1_9.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 10 Then
                frmCyvibex.Btn1_10.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 11 Then
                frmCyvibex.Btn1_11.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 12 Then
                frmCyvibex.Btn1_12.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 13 Then
                frmCyvibex.Btn1_13.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 14 Then
                frmCyvibex.Btn1_14.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 15 Then
                frmCyvibex.Btn1_15.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 16 Then
                frmCyvibex.Btn1_16.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 17 Then
                frmCyvibex.Btn1_17.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 18 Then
                frmCyvibex.Btn1_18.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 19 Then
                frmCyvibex.Btn1_19.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            If c = 20 Then
                frmCyvibex.Btn1_20.Text = ActiveDba(1, ColCter, 1) & Inchsign
            End If
            c = c + 1
        Next ColCter
        ' MainSize is used as a column index into the same row, not as an item number. With
        ' MainSize = 6 the caption matches the text given to Btn1_3, since column 6 is reached
        ' when c = 3.
        frmCyvibex.Btn1.Text = ActiveDba(1, MainSize, 1) & Inchsign
    End Sub
End Module
