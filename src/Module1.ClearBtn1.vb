' Puts the 44 controls Btn1_1 through Btn1_44 on frmCyvibex back into one blank starting state
' through a single routine that takes no arguments and returns nothing. ClearBtn1 walks the same
' fixed set of controls four times: it empties each caption, then hides each one, then unchecks
' it, then enables it. Afterwards every button in the set is hidden, blank, unchecked and enabled,
' whatever state an earlier step left it in. Because the module is Partial, other members of
' Module1 can be declared elsewhere alongside this routine.
Partial Module Module1

    ''' <summary>
    ''' Each control is named directly rather than found in a loop, so the set is fixed at exactly
    ''' 44. A button added to or removed from the form is only reset if a matching line is added to
    ''' or removed from all four blocks below. The routine reads no state and has no early exit, so
    ''' calling it twice in a row gives the same result as calling it once.
    ''' </summary>
    Public Sub ClearBtn1()

        'Clears Location Buttons Text

        frmCyvibex.Btn1_1.Text = ""
        ' Each caption becomes the empty string, so code that later reads Text gets a zero-length
        ' string it can compare against or append to.
        frmCyvibex.Btn1_2.Text = ""
        frmCyvibex.Btn1_3.Text = ""
        frmCyvibex.Btn1_4.Text = ""
        frmCyvibex.Btn1_5.Text = ""
        frmCyvibex.Btn1_6.Text = ""
        frmCyvibex.Btn1_7.Text = ""
        frmCyvibex.Btn1_8.Text = ""
        frmCyvibex.Btn1_9.Text = ""
        frmCyvibex.Btn1_10.Text = ""
        frmCyvibex.Btn1_11.Text = ""
        frmCyvibex.Btn1_12.Text = ""
        frmCyvibex.Btn1_13.Text = ""
        frmCyvibex.Btn1_14.Text = ""
        frmCyvibex.Btn1_15.Text = ""
        frmCyvibex.Btn1_16.Text = ""
        frmCyvibex.Btn1_17.Text = ""
        frmCyvibex.Btn1_18.Text = ""
        frmCyvibex.Btn1_19.Text = ""
        frmCyvibex.Btn1_20.Text = ""
        frmCyvibex.Btn1_21.Text = ""
        frmCyvibex.Btn1_22.Text = ""
        frmCyvibex.Btn1_23.Text = ""
        frmCyvibex.Btn1_24.Text = ""
        frmCyvibex.Btn1_25.Text = ""
        frmCyvibex.Btn1_26.Text = ""
        frmCyvibex.Btn1_27.Text = ""
        frmCyvibex.Btn1_28.Text = ""
        frmCyvibex.Btn1_29.Text = ""
        frmCyvibex.Btn1_30.Text = ""
        frmCyvibex.Btn1_31.Text = ""
        frmCyvibex.Btn1_32.Text = ""
        frmCyvibex.Btn1_33.Text = ""
        frmCyvibex.Btn1_34.Text = ""
        frmCyvibex.Btn1_35.Text = ""
        frmCyvibex.Btn1_36.Text = ""
        frmCyvibex.Btn1_37.Text = ""
        frmCyvibex.Btn1_38.Text = ""
        frmCyvibex.Btn1_39.Text = ""
        frmCyvibex.Btn1_40.Text = ""
        frmCyvibex.Btn1_41.Text = ""
        frmCyvibex.Btn1_42.Text = ""
        frmCyvibex.Btn1_43.Text = ""
        ' Btn1_44 is the last control in the set, and each of the four blocks ends on it. All four
        ' blocks must cover the same numbers, or some buttons would be only partly reset.
        frmCyvibex.Btn1_44.Text = ""

        'Clears Buttons Visibility

        frmCyvibex.Btn1_1.Visible = False
        ' With every button hidden, none can be clicked after this routine until other code sets
        ' Visible back to True on the ones it needs.
        frmCyvibex.Btn1_2.Visible = False
        frmCyvibex.Btn1_3.Visible = False
        frmCyvibex.Btn1_4.Visible = False
        frmCyvibex.Btn1_5.Visible = False
        frmCyvibex.Btn1_6.Visible = False
        frmCyvibex.Btn1_7.Visible = False
        frmCyvibex.Btn1_8.Visible = False
        frmCyvibex.Btn1_9.Visible = False
        frmCyvibex.Btn1_10.Visible = False
        frmCyvibex.Btn1_11.Visible = False
        frmCyvibex.Btn1_12.Visible = False
        frmCyvibex.Btn1_13.Visible = False
        frmCyvibex.Btn1_14.Visible = False
        frmCyvibex.Btn1_15.Visible = False
        frmCyvibex.Btn1_16.Visible = False
        frmCyvibex.Btn1_17.Visible = False
        frmCyvibex.Btn1_18.Visible = False
        frmCyvibex.Btn1_19.Visible = False
        frmCyvibex.Btn1_20.Visible = False
        frmCyvibex.Btn1_21.Visible = False
        frmCyvibex.Btn1_22.Visible = False
        frmCyvibex.Btn1_23.Visible = False
        frmCyvibex.Btn1_24.Visible = False
        frmCyvibex.Btn1_25.Visible = False
        frmCyvibex.Btn1_26.Visible = False
        frmCyvibex.Btn1_27.Visible = False
        frmCyvibex.Btn1_28.Visible = False
        frmCyvibex.Btn1_29.Visible = False
        frmCyvibex.Btn1_30.Visible = False
        frmCyvibex.Btn1_31.Visible = False
        frmCyvibex.Btn1_32.Visible = False
        frmCyvibex.Btn1_33.Visible = False
        frmCyvibex.Btn1_34.Visible = False
        frmCyvibex.Btn1_35.Visible = False
        frmCyvibex.Btn1_36.Visible = False
        frmCyvibex.Btn1_37.Visible = False
        frmCyvibex.Btn1_38.Visible = False
        frmCyvibex.Btn1_39.Visible = False
        frmCyvibex.Btn1_40.Visible = False
        frmCyvibex.Btn1_41.Visible = False
        frmCyvibex.Btn1_42.Visible = False
        frmCyvibex.Btn1_43.Visible = False
        frmCyvibex.Btn1_44.Visible = False

        'Clears Buttons Checked State

        frmCyvibex.Btn1_1.Checked = False
        ' The buttons are unchecked after they are hidden, so the user never sees the change. A
        ' hidden control still raises its own change events, though, so any handler tied to the
        ' checked state can still run here.
        frmCyvibex.Btn1_2.Checked = False
        frmCyvibex.Btn1_3.Checked = False
        frmCyvibex.Btn1_4.Checked = False
        frmCyvibex.Btn1_5.Checked = False
        frmCyvibex.Btn1_6.Checked = False
        frmCyvibex.Btn1_7.Checked = False
        frmCyvibex.Btn1_8.Checked = False
        frmCyvibex.Btn1_9.Checked = False
        frmCyvibex.Btn1_10.Checked = False
        frmCyvibex.Btn1_11.Checked = False
        frmCyvibex.Btn1_12.Checked = False
        frmCyvibex.Btn1_13.Checked = False
        frmCyvibex.Btn1_14.Checked = False
        frmCyvibex.Btn1_15.Checked = False
        frmCyvibex.Btn1_16.Checked = False
        frmCyvibex.Btn1_17.Checked = False
        frmCyvibex.Btn1_18.Checked = False
        frmCyvibex.Btn1_19.Checked = False
        frmCyvibex.Btn1_20.Checked = False
        frmCyvibex.Btn1_21.Checked = False
        frmCyvibex.Btn1_22.Checked = False
        frmCyvibex.Btn1_23.Checked = False
        frmCyvibex.Btn1_24.Checked = False
        frmCyvibex.Btn1_25.Checked = False
        frmCyvibex.Btn1_26.Checked = False
        frmCyvibex.Btn1_27.Checked = False
        frmCyvibex.Btn1_28.Checked = False
        frmCyvibex.Btn1_29.Checked = False
        frmCyvibex.Btn1_30.Checked = False
        frmCyvibex.Btn1_31.Checked = False
        frmCyvibex.Btn1_32.Checked = False
        frmCyvibex.Btn1_33.Checked = False
        frmCyvibex.Btn1_34.Checked = False
        frmCyvibex.Btn1_35.Checked = False
        frmCyvibex.Btn1_36.Checked = False
        frmCyvibex.Btn1_37.Checked = False
        frmCyvibex.Btn1_38.Checked = False
        frmCyvibex.Btn1_39.Checked = False
        frmCyvibex.Btn1_40.Checked = False
        frmCyvibex.Btn1_41.Checked = False
        frmCyvibex.Btn1_42.Checked = False
        frmCyvibex.Btn1_43.Checked = False
        frmCyvibex.Btn1_44.Checked = False

        'Resets Buttons Enabled State

        frmCyvibex.Btn1_1.Enabled = True
        ' Enabled is set to True rather than False, so a button disabled in an earlier round is
        ' not left greyed out when it is shown again. The net result is buttons that are hidden
        ' but enabled.
        frmCyvibex.Btn1_2.Enabled = True
        frmCyvibex.Btn1_3.Enabled = True
        frmCyvibex.Btn1_4.Enabled = True
        frmCyvibex.Btn1_5.Enabled = True
        frmCyvibex.Btn1_6.Enabled = True
        frmCyvibex.Btn1_7.Enabled = True
        frmCyvibex.Btn1_8.Enabled = True
        frmCyvibex.Btn1_9.Enabled = True
        frmCyvibex.Btn1_10.Enabled = True
        frmCyvibex.Btn1_11.Enabled = True
        frmCyvibex.Btn1_12.Enabled = True
        frmCyvibex.Btn1_13.Enabled = True
        frmCyvibex.Btn1_14.Enabled = True
        frmCyvibex.Btn1_15.Enabled = True
        frmCyvibex.Btn1_16.Enabled = True
        frmCyvibex.Btn1_17.Enabled = True
        frmCyvibex.Btn1_18.Enabled = True
        frmCyvibex.Btn1_19.Enabled = True
        frmCyvibex.Btn1_20.Enabled = True
        frmCyvibex.Btn1_21.Enabled = True
        frmCyvibex.Btn1_22.Enabled = True
        frmCyvibex.Btn1_23.Enabled = True
        frmCyvibex.Btn1_24.Enabled = True
        frmCyvibex.Btn1_25.Enabled = True
        frmCyvibex.Btn1_26.Enabled = True
        frmCyvibex.Btn1_27.Enabled = True
        frmCyvibex.Btn1_28.Enabled = True
        frmCyvibex.Btn1_29.Enabled = True
        frmCyvibex.Btn1_30.Enabled = True
        frmCyvibex.Btn1_31.Enabled = True
        frmCyvibex.Btn1_32.Enabled = True
        frmCyvibex.Btn1_33.Enabled = True
        frmCyvibex.Btn1_34.Enabled = True
        frmCyvibex.Btn1_35.Enabled = True
        frmCyvibex.Btn1_36.Enabled = True
        frmCyvibex.Btn1_37.Enabled = True
        frmCyvibex.Btn1_38.Enabled = True
        frmCyvibex.Btn1_39.Enabled = True
        frmCyvibex.Btn1_40.Enabled = True
        frmCyvibex.Btn1_41.Enabled = True
        frmCyvibex.Btn1_42.Enabled = True
        frmCyvibex.Btn1_43.Enabled = True
        ' Once this last line runs, all 44 buttons hold the same four property values, and nothing
        ' else on the form has been touched.
        frmCyvibex.Btn1_44.Enabled = True

    End Sub

End Module
