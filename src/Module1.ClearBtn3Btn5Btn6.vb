' Resets three groups of controls on the frmCyvibex default instance to one common state: caption
' empty, hidden, unchecked and enabled. The groups are the 44 controls Btn3_1 to Btn3_44 and the
' nine controls in each of Btn5 and Btn6. Each routine takes no arguments and returns nothing. The
' only state they share is the form's controls, so they can run in any order, and a repeat call
' gives the same result as one call. Each group gets the same four passes in the same order: Text,
' Visible, Checked, then Enabled.
Partial Module Module1

    ''' <summary>
    ''' Resets all 44 Btn3 controls with four passes of 44 assignments each, 176 in total. A new
    ''' control such as Btn3_45 is only reset if it gets a line in all four blocks. Visual Basic
    ''' keeps default form instances per thread, so run this on the thread that owns the visible
    ''' form.
    ''' </summary>
    Public Sub ClearBtn3()
        ' frmCyvibex here is the Visual Basic default instance of the form class, not a reference
        ' passed in. If the window on screen was created with New, these changes go to a different
        ' instance and the visible window keeps its old state. If the default instance was
        ' disposed, referring to it creates a fresh one.
        frmCyvibex.Btn3_1.Text = ""
        frmCyvibex.Btn3_2.Text = ""
        frmCyvibex.Btn3_3.Text = ""
        frmCyvibex.Btn3_4.Text = ""
        frmCyvibex.Btn3_5.Text = ""
        frmCyvibex.Btn3_6.Text = ""
        frmCyvibex.Btn3_7.Text = ""
        frmCyvibex.Btn3_8.Text = ""
        frmCyvibex.Btn3_9.Text = ""
        frmCyvibex.Btn3_10.Text = ""
        frmCyvibex.Btn3_11.Text = ""
        frmCyvibex.Btn3_12.Text = ""
        frmCyvibex.Btn3_13.Text = ""
        frmCyvibex.Btn3_14.Text = ""
        frmCyvibex.Btn3_15.Text = ""
        frmCyvibex.Btn3_16.Text = ""
        frmCyvibex.Btn3_17.Text = ""
        frmCyvibex.Btn3_18.Text = ""
        frmCyvibex.Btn3_19.Text = ""
        frmCyvibex.Btn3_20.Text = ""
        frmCyvibex.Btn3_21.Text = ""
        frmCyvibex.Btn3_22.Text = ""
        frmCyvibex.Btn3_23.Text = ""
        frmCyvibex.Btn3_24.Text = ""
        frmCyvibex.Btn3_25.Text = ""
        frmCyvibex.Btn3_26.Text = ""
        frmCyvibex.Btn3_27.Text = ""
        frmCyvibex.Btn3_28.Text = ""
        frmCyvibex.Btn3_29.Text = ""
        frmCyvibex.Btn3_30.Text = ""
        frmCyvibex.Btn3_31.Text = ""
        frmCyvibex.Btn3_32.Text = ""
        frmCyvibex.Btn3_33.Text = ""
        frmCyvibex.Btn3_34.Text = ""
        frmCyvibex.Btn3_35.Text = ""
        frmCyvibex.Btn3_36.Text = ""
        frmCyvibex.Btn3_37.Text = ""
        frmCyvibex.Btn3_38.Text = ""
        frmCyvibex.Btn3_39.Text = ""
        frmCyvibex.Btn3_40.Text = ""
        frmCyvibex.Btn3_41.Text = ""
        frmCyvibex.Btn3_42.Text = ""
        frmCyvibex.Btn3_43.Text = ""
        frmCyvibex.Btn3_44.Text = ""

        ' Hides the whole group. A caller that fills in captions is expected to make visible only
        ' the controls it uses, so unused slots stay off screen.
        frmCyvibex.Btn3_1.Visible = False
        frmCyvibex.Btn3_2.Visible = False
        frmCyvibex.Btn3_3.Visible = False
        frmCyvibex.Btn3_4.Visible = False
        frmCyvibex.Btn3_5.Visible = False
        frmCyvibex.Btn3_6.Visible = False
        frmCyvibex.Btn3_7.Visible = False
        frmCyvibex.Btn3_8.Visible = False
        frmCyvibex.Btn3_9.Visible = False
        frmCyvibex.Btn3_10.Visible = False
        frmCyvibex.Btn3_11.Visible = False
        frmCyvibex.Btn3_12.Visible = False
        frmCyvibex.Btn3_13.Visible = False
        frmCyvibex.Btn3_14.Visible = False
        frmCyvibex.Btn3_15.Visible = False
        frmCyvibex.Btn3_16.Visible = False
        frmCyvibex.Btn3_17.Visible = False
        frmCyvibex.Btn3_18.Visible = False
        frmCyvibex.Btn3_19.Visible = False
        frmCyvibex.Btn3_20.Visible = False
        frmCyvibex.Btn3_21.Visible = False
        frmCyvibex.Btn3_22.Visible = False
        frmCyvibex.Btn3_23.Visible = False
        frmCyvibex.Btn3_24.Visible = False
        frmCyvibex.Btn3_25.Visible = False
        frmCyvibex.Btn3_26.Visible = False
        frmCyvibex.Btn3_27.Visible = False
        frmCyvibex.Btn3_28.Visible = False
        frmCyvibex.Btn3_29.Visible = False
        frmCyvibex.Btn3_30.Visible = False
        frmCyvibex.Btn3_31.Visible = False
        frmCyvibex.Btn3_32.Visible = False
        frmCyvibex.Btn3_33.Visible = False
        frmCyvibex.Btn3_34.Visible = False
        frmCyvibex.Btn3_35.Visible = False
        frmCyvibex.Btn3_36.Visible = False
        frmCyvibex.Btn3_37.Visible = False
        frmCyvibex.Btn3_38.Visible = False
        frmCyvibex.Btn3_39.Visible = False
        frmCyvibex.Btn3_40.Visible = False
        frmCyvibex.Btn3_41.Visible = False
        frmCyvibex.Btn3_42.Visible = False
        frmCyvibex.Btn3_43.Visible = False
        frmCyvibex.Btn3_44.Visible = False

        ' Unchecks every control even though it is hidden, so a later read of Checked across the
        ' group finds no selection left from before. If these controls raise an event when their
        ' check state changes, that event fires only for the ones that were checked.
        frmCyvibex.Btn3_1.Checked = False
        frmCyvibex.Btn3_2.Checked = False
        frmCyvibex.Btn3_3.Checked = False
        frmCyvibex.Btn3_4.Checked = False
        frmCyvibex.Btn3_5.Checked = False
        frmCyvibex.Btn3_6.Checked = False
        frmCyvibex.Btn3_7.Checked = False
        frmCyvibex.Btn3_8.Checked = False
        frmCyvibex.Btn3_9.Checked = False
        frmCyvibex.Btn3_10.Checked = False
        frmCyvibex.Btn3_11.Checked = False
        frmCyvibex.Btn3_12.Checked = False
        frmCyvibex.Btn3_13.Checked = False
        frmCyvibex.Btn3_14.Checked = False
        frmCyvibex.Btn3_15.Checked = False
        frmCyvibex.Btn3_16.Checked = False
        frmCyvibex.Btn3_17.Checked = False
        frmCyvibex.Btn3_18.Checked = False
        frmCyvibex.Btn3_19.Checked = False
        frmCyvibex.Btn3_20.Checked = False
        frmCyvibex.Btn3_21.Checked = False
        frmCyvibex.Btn3_22.Checked = False
        frmCyvibex.Btn3_23.Checked = False
        frmCyvibex.Btn3_24.Checked = False
        frmCyvibex.Btn3_25.Checked = False
        frmCyvibex.Btn3_26.Checked = False
        frmCyvibex.Btn3_27.Checked = False
        frmCyvibex.Btn3_28.Checked = False
        frmCyvibex.Btn3_29.Checked = False
        frmCyvibex.Btn3_30.Checked = False
        frmCyvibex.Btn3_31.Checked = False
        frmCyvibex.Btn3_32.Checked = False
        frmCyvibex.Btn3_33.Checked = False
        frmCyvibex.Btn3_34.Checked = False
        frmCyvibex.Btn3_35.Checked = False
        frmCyvibex.Btn3_36.Checked = False
        frmCyvibex.Btn3_37.Checked = False
        frmCyvibex.Btn3_38.Checked = False
        frmCyvibex.Btn3_39.Checked = False
        frmCyvibex.Btn3_40.Checked = False
        frmCyvibex.Btn3_41.Checked = False
        frmCyvibex.Btn3_42.Checked = False
        frmCyvibex.Btn3_43.Checked = False
        frmCyvibex.Btn3_44.Checked = False

        ' Ends in the enabled state, so a control that was disabled earlier becomes clickable
        ' again as soon as it is made visible. Each block sets a different property, so the final
        ' state does not depend on the order of the blocks, apart from any change events.
        frmCyvibex.Btn3_1.Enabled = True
        frmCyvibex.Btn3_2.Enabled = True
        frmCyvibex.Btn3_3.Enabled = True
        frmCyvibex.Btn3_4.Enabled = True
        frmCyvibex.Btn3_5.Enabled = True
        frmCyvibex.Btn3_6.Enabled = True
        frmCyvibex.Btn3_7.Enabled = True
        frmCyvibex.Btn3_8.Enabled = True
        frmCyvibex.Btn3_9.Enabled = True
        frmCyvibex.Btn3_10.Enabled = True
        frmCyvibex.Btn3_11.Enabled = True
        frmCyvibex.Btn3_12.Enabled = True
        frmCyvibex.Btn3_13.Enabled = True
        frmCyvibex.Btn3_14.Enabled = True
        frmCyvibex.Btn3_15.Enabled = True
        frmCyvibex.Btn3_16.Enabled = True
        frmCyvibex.Btn3_17.Enabled = True
        frmCyvibex.Btn3_18.Enabled = True
        frmCyvibex.Btn3_19.Enabled = True
        frmCyvibex.Btn3_20.Enabled = True
        frmCyvibex.Btn3_21.Enabled = True
        frmCyvibex.Btn3_22.Enabled = True
        frmCyvibex.Btn3_23.Enabled = True
        frmCyvibex.Btn3_24.Enabled = True
        frmCyvibex.Btn3_25.Enabled = True
        frmCyvibex.Btn3_26.Enabled = True
        frmCyvibex.Btn3_27.Enabled = True
        frmCyvibex.Btn3_28.Enabled = True
        frmCyvibex.Btn3_29.Enabled = True
        frmCyvibex.Btn3_30.Enabled = True
        frmCyvibex.Btn3_31.Enabled = True
        frmCyvibex.Btn3_32.Enabled = True
        frmCyvibex.Btn3_33.Enabled = True
        frmCyvibex.Btn3_34.Enabled = True
        frmCyvibex.Btn3_35.Enabled = True
        frmCyvibex.Btn3_36.Enabled = True
        frmCyvibex.Btn3_37.Enabled = True
        frmCyvibex.Btn3_38.Enabled = True
        frmCyvibex.Btn3_39.Enabled = True
        frmCyvibex.Btn3_40.Enabled = True
        frmCyvibex.Btn3_41.Enabled = True
        frmCyvibex.Btn3_42.Enabled = True
        frmCyvibex.Btn3_43.Enabled = True
        frmCyvibex.Btn3_44.Enabled = True
    End Sub
    ''' <summary>
    ''' Resets the nine Btn5 controls with the same four passes as ClearBtn3, 36 assignments in
    ''' total. Keep this group's blocks in step with each other if controls are added or removed.
    ''' </summary>
    Public Sub ClearBtn5()

        ' Clears the caption of each of the nine Btn5 controls, Btn5_1 to Btn5_9.
        frmCyvibex.Btn5_1.Text = ""
        frmCyvibex.Btn5_2.Text = ""
        frmCyvibex.Btn5_3.Text = ""
        frmCyvibex.Btn5_4.Text = ""
        frmCyvibex.Btn5_5.Text = ""
        frmCyvibex.Btn5_6.Text = ""
        frmCyvibex.Btn5_7.Text = ""
        frmCyvibex.Btn5_8.Text = ""
        frmCyvibex.Btn5_9.Text = ""

        ' Hides Btn5_1 to Btn5_9, so no empty caption is left on screen.
        frmCyvibex.Btn5_1.Visible = False
        frmCyvibex.Btn5_2.Visible = False
        frmCyvibex.Btn5_3.Visible = False
        frmCyvibex.Btn5_4.Visible = False
        frmCyvibex.Btn5_5.Visible = False
        frmCyvibex.Btn5_6.Visible = False
        frmCyvibex.Btn5_7.Visible = False
        frmCyvibex.Btn5_8.Visible = False
        frmCyvibex.Btn5_9.Visible = False

        ' Unchecks every Btn5 control, so a later scan of the group sees nothing selected.
        frmCyvibex.Btn5_1.Checked = False
        frmCyvibex.Btn5_2.Checked = False
        frmCyvibex.Btn5_3.Checked = False
        frmCyvibex.Btn5_4.Checked = False
        frmCyvibex.Btn5_5.Checked = False
        frmCyvibex.Btn5_6.Checked = False
        frmCyvibex.Btn5_7.Checked = False
        frmCyvibex.Btn5_8.Checked = False
        frmCyvibex.Btn5_9.Checked = False

        ' Re-enables every Btn5 control, so one that is shown later can be used without a further
        ' Enabled change.
        frmCyvibex.Btn5_1.Enabled = True
        frmCyvibex.Btn5_2.Enabled = True
        frmCyvibex.Btn5_3.Enabled = True
        frmCyvibex.Btn5_4.Enabled = True
        frmCyvibex.Btn5_5.Enabled = True
        frmCyvibex.Btn5_6.Enabled = True
        frmCyvibex.Btn5_7.Enabled = True
        frmCyvibex.Btn5_8.Enabled = True
        frmCyvibex.Btn5_9.Enabled = True
    End Sub
    ''' <summary>
    ''' Resets the nine Btn6 controls with the same four passes, 36 assignments. It leaves the Btn3
    ''' and Btn5 groups unchanged, so callers that need all groups blank must call each routine.
    ''' </summary>
    Public Sub ClearBtn6()

        ' Blanks every Btn6 caption before the group is hidden.
        frmCyvibex.Btn6_1.Text = ""
        frmCyvibex.Btn6_2.Text = ""
        frmCyvibex.Btn6_3.Text = ""
        frmCyvibex.Btn6_4.Text = ""
        frmCyvibex.Btn6_5.Text = ""
        frmCyvibex.Btn6_6.Text = ""
        frmCyvibex.Btn6_7.Text = ""
        frmCyvibex.Btn6_8.Text = ""
        frmCyvibex.Btn6_9.Text = ""

        ' Hides Btn6_1 to Btn6_9 until a caller shows the ones it needs.
        frmCyvibex.Btn6_1.Visible = False
        frmCyvibex.Btn6_2.Visible = False
        frmCyvibex.Btn6_3.Visible = False
        frmCyvibex.Btn6_4.Visible = False
        frmCyvibex.Btn6_5.Visible = False
        frmCyvibex.Btn6_6.Visible = False
        frmCyvibex.Btn6_7.Visible = False
        frmCyvibex.Btn6_8.Visible = False
        frmCyvibex.Btn6_9.Visible = False

        ' Leaves no Btn6 control checked, so a later check of the group reports no selection.
        frmCyvibex.Btn6_1.Checked = False
        frmCyvibex.Btn6_2.Checked = False
        frmCyvibex.Btn6_3.Checked = False
        frmCyvibex.Btn6_4.Checked = False
        frmCyvibex.Btn6_5.Checked = False
        frmCyvibex.Btn6_6.Checked = False
        frmCyvibex.Btn6_7.Checked = False
        frmCyvibex.Btn6_8.Checked = False
        frmCyvibex.Btn6_9.Checked = False

        ' Enables all nine Btn6 controls as the last pass, matching the end state of the other two
        ' groups.
        frmCyvibex.Btn6_1.Enabled = True
        frmCyvibex.Btn6_2.Enabled = True
        frmCyvibex.Btn6_3.Enabled = True
        frmCyvibex.Btn6_4.Enabled = True
        frmCyvibex.Btn6_5.Enabled = True
        frmCyvibex.Btn6_6.Enabled = True
        frmCyvibex.Btn6_7.Enabled = True
        frmCyvibex.Btn6_8.Enabled = True
        frmCyvibex.Btn6_9.Enabled = True
    End Sub
    Public Sub ComboASMEClassTrue()
    End Sub
End Module
