' Resets every control from Btn2_1 to Btn2_44 on frmCyvibex to a blank, hidden, unchecked and
' enabled state. ClearBtn2 is the only routine and works in four passes, each setting one property
' across the whole set of 44 controls, for 176 assignments in all. Nothing is returned, and no
' module-level state is read or written, so the form's controls are the only state involved. A
' caller that wants some of these controls shown again must set their Text and Visible afterwards,
' because this routine leaves every one of them hidden with empty text.
Partial Module Module1
    ''' <summary>
    ''' Calling it twice gives the same result as calling it once, because each assignment writes a
    ''' fixed value no matter what the control held before. No control outside Btn2_1 to Btn2_44 is
    ''' touched. Adding a control to the group therefore means adding a line for it to each of the
    ''' four passes below, or it will keep its old text, visibility, check and enabled state.
    ''' </summary>
    Public Sub ClearBtn2()
        ' Text is emptied first so that a label from the control's previous use cannot appear if a
        ' later caller makes the control visible without assigning new text.
        frmCyvibex.Btn2_1.Text = ""
        frmCyvibex.Btn2_2.Text = ""
        frmCyvibex.Btn2_3.Text = ""
        frmCyvibex.Btn2_4.Text = ""
        frmCyvibex.Btn2_5.Text = ""
        frmCyvibex.Btn2_6.Text = ""
        frmCyvibex.Btn2_7.Text = ""
        frmCyvibex.Btn2_8.Text = ""
        frmCyvibex.Btn2_9.Text = ""
        frmCyvibex.Btn2_10.Text = ""
        frmCyvibex.Btn2_11.Text = ""
        frmCyvibex.Btn2_12.Text = ""
        frmCyvibex.Btn2_13.Text = ""
        frmCyvibex.Btn2_14.Text = ""
        frmCyvibex.Btn2_15.Text = ""
        frmCyvibex.Btn2_16.Text = ""
        frmCyvibex.Btn2_17.Text = ""
        frmCyvibex.Btn2_18.Text = ""
        frmCyvibex.Btn2_19.Text = ""
        frmCyvibex.Btn2_20.Text = ""
        frmCyvibex.Btn2_21.Text = ""
        frmCyvibex.Btn2_22.Text = ""
        frmCyvibex.Btn2_23.Text = ""
        frmCyvibex.Btn2_24.Text = ""
        frmCyvibex.Btn2_25.Text = ""
        frmCyvibex.Btn2_26.Text = ""
        frmCyvibex.Btn2_27.Text = ""
        frmCyvibex.Btn2_28.Text = ""
        frmCyvibex.Btn2_29.Text = ""
        frmCyvibex.Btn2_30.Text = ""
        frmCyvibex.Btn2_31.Text = ""
        frmCyvibex.Btn2_32.Text = ""
        frmCyvibex.Btn2_33.Text = ""
        frmCyvibex.Btn2_34.Text = ""
        frmCyvibex.Btn2_35.Text = ""
        frmCyvibex.Btn2_36.Text = ""
        frmCyvibex.Btn2_37.Text = ""
        frmCyvibex.Btn2_38.Text = ""
        frmCyvibex.Btn2_39.Text = ""
        frmCyvibex.Btn2_40.Text = ""
        frmCyvibex.Btn2_41.Text = ""
        frmCyvibex.Btn2_42.Text = ""
        frmCyvibex.Btn2_43.Text = ""
        frmCyvibex.Btn2_44.Text = ""

        ' All 44 controls are hidden after their text is cleared, which removes the whole group
        ' from view. A control only reappears when other code sets its Visible back to True.
        frmCyvibex.Btn2_1.Visible = False
        frmCyvibex.Btn2_2.Visible = False
        frmCyvibex.Btn2_3.Visible = False
        frmCyvibex.Btn2_4.Visible = False
        frmCyvibex.Btn2_5.Visible = False
        frmCyvibex.Btn2_6.Visible = False
        frmCyvibex.Btn2_7.Visible = False
        frmCyvibex.Btn2_8.Visible = False
        frmCyvibex.Btn2_9.Visible = False
        frmCyvibex.Btn2_10.Visible = False
        frmCyvibex.Btn2_11.Visible = False
        frmCyvibex.Btn2_12.Visible = False
        frmCyvibex.Btn2_13.Visible = False
        frmCyvibex.Btn2_14.Visible = False
        frmCyvibex.Btn2_15.Visible = False
        frmCyvibex.Btn2_16.Visible = False
        frmCyvibex.Btn2_17.Visible = False
        frmCyvibex.Btn2_18.Visible = False
        frmCyvibex.Btn2_19.Visible = False
        frmCyvibex.Btn2_20.Visible = False
        frmCyvibex.Btn2_21.Visible = False
        frmCyvibex.Btn2_22.Visible = False
        frmCyvibex.Btn2_23.Visible = False
        frmCyvibex.Btn2_24.Visible = False
        frmCyvibex.Btn2_25.Visible = False
        frmCyvibex.Btn2_26.Visible = False
        frmCyvibex.Btn2_27.Visible = False
        frmCyvibex.Btn2_28.Visible = False
        frmCyvibex.Btn2_29.Visible = False
        frmCyvibex.Btn2_30.Visible = False
        frmCyvibex.Btn2_31.Visible = False
        frmCyvibex.Btn2_32.Visible = False
        frmCyvibex.Btn2_33.Visible = False
        frmCyvibex.Btn2_34.Visible = False
        frmCyvibex.Btn2_35.Visible = False
        frmCyvibex.Btn2_36.Visible = False
        frmCyvibex.Btn2_37.Visible = False
        frmCyvibex.Btn2_38.Visible = False
        frmCyvibex.Btn2_39.Visible = False
        frmCyvibex.Btn2_40.Visible = False
        frmCyvibex.Btn2_41.Visible = False
        frmCyvibex.Btn2_42.Visible = False
        frmCyvibex.Btn2_43.Visible = False
        frmCyvibex.Btn2_44.Visible = False

        ' Unchecking clears any selection left from before. If these controls raise a change event
        ' when Checked goes from True to False, its handlers run during this pass, while the
        ' controls are already blank and hidden.
        frmCyvibex.Btn2_1.Checked = False
        frmCyvibex.Btn2_2.Checked = False
        frmCyvibex.Btn2_3.Checked = False
        frmCyvibex.Btn2_4.Checked = False
        frmCyvibex.Btn2_5.Checked = False
        frmCyvibex.Btn2_6.Checked = False
        frmCyvibex.Btn2_7.Checked = False
        frmCyvibex.Btn2_8.Checked = False
        frmCyvibex.Btn2_9.Checked = False
        frmCyvibex.Btn2_10.Checked = False
        frmCyvibex.Btn2_11.Checked = False
        frmCyvibex.Btn2_12.Checked = False
        frmCyvibex.Btn2_13.Checked = False
        frmCyvibex.Btn2_14.Checked = False
        frmCyvibex.Btn2_15.Checked = False
        frmCyvibex.Btn2_16.Checked = False
        frmCyvibex.Btn2_17.Checked = False
        frmCyvibex.Btn2_18.Checked = False
        frmCyvibex.Btn2_19.Checked = False
        frmCyvibex.Btn2_20.Checked = False
        frmCyvibex.Btn2_21.Checked = False
        frmCyvibex.Btn2_22.Checked = False
        frmCyvibex.Btn2_23.Checked = False
        frmCyvibex.Btn2_24.Checked = False
        frmCyvibex.Btn2_25.Checked = False
        frmCyvibex.Btn2_26.Checked = False
        frmCyvibex.Btn2_27.Checked = False
        frmCyvibex.Btn2_28.Checked = False
        frmCyvibex.Btn2_29.Checked = False
        frmCyvibex.Btn2_30.Checked = False
        frmCyvibex.Btn2_31.Checked = False
        frmCyvibex.Btn2_32.Checked = False
        frmCyvibex.Btn2_33.Checked = False
        frmCyvibex.Btn2_34.Checked = False
        frmCyvibex.Btn2_35.Checked = False
        frmCyvibex.Btn2_36.Checked = False
        frmCyvibex.Btn2_37.Checked = False
        frmCyvibex.Btn2_38.Checked = False
        frmCyvibex.Btn2_39.Checked = False
        frmCyvibex.Btn2_40.Checked = False
        frmCyvibex.Btn2_41.Checked = False
        frmCyvibex.Btn2_42.Checked = False
        frmCyvibex.Btn2_43.Checked = False
        frmCyvibex.Btn2_44.Checked = False

        ' Enabled is set to True rather than False, so a control that was disabled earlier is
        ' ready for input again. With the passes above, any control that later code makes visible
        ' starts out empty, unchecked and able to accept input.
        frmCyvibex.Btn2_1.Enabled = True
        frmCyvibex.Btn2_2.Enabled = True
        frmCyvibex.Btn2_3.Enabled = True
        frmCyvibex.Btn2_4.Enabled = True
        frmCyvibex.Btn2_5.Enabled = True
        frmCyvibex.Btn2_6.Enabled = True
        frmCyvibex.Btn2_7.Enabled = True
        frmCyvibex.Btn2_8.Enabled = True
        frmCyvibex.Btn2_9.Enabled = True
        frmCyvibex.Btn2_10.Enabled = True
        frmCyvibex.Btn2_11.Enabled = True
        frmCyvibex.Btn2_12.Enabled = True
        frmCyvibex.Btn2_13.Enabled = True
        frmCyvibex.Btn2_14.Enabled = True
        frmCyvibex.Btn2_15.Enabled = True
        frmCyvibex.Btn2_16.Enabled = True
        frmCyvibex.Btn2_17.Enabled = True
        frmCyvibex.Btn2_18.Enabled = True
        frmCyvibex.Btn2_19.Enabled = True
        frmCyvibex.Btn2_20.Enabled = True
        frmCyvibex.Btn2_21.Enabled = True
        frmCyvibex.Btn2_22.Enabled = True
        frmCyvibex.Btn2_23.Enabled = True
        frmCyvibex.Btn2_24.Enabled = True
        frmCyvibex.Btn2_25.Enabled = True
        frmCyvibex.Btn2_26.Enabled = True
        frmCyvibex.Btn2_27.Enabled = True
        frmCyvibex.Btn2_28.Enabled = True
        frmCyvibex.Btn2_29.Enabled = True
        frmCyvibex.Btn2_30.Enabled = True
        frmCyvibex.Btn2_31.Enabled = True
        frmCyvibex.Btn2_32.Enabled = True
        frmCyvibex.Btn2_33.Enabled = True
        frmCyvibex.Btn2_34.Enabled = True
        frmCyvibex.Btn2_35.Enabled = True
        frmCyvibex.Btn2_36.Enabled = True
        frmCyvibex.Btn2_37.Enabled = True
        frmCyvibex.Btn2_38.Enabled = True
        frmCyvibex.Btn2_39.Enabled = True
        frmCyvibex.Btn2_40.Enabled = True
        frmCyvibex.Btn2_41.Enabled = True
        frmCyvibex.Btn2_42.Enabled = True
        frmCyvibex.Btn2_43.Enabled = True
        frmCyvibex.Btn2_44.Enabled = True
    End Sub
End Module
