' Puts all 44 controls named Btn4_1 to Btn4_44 on frmCyvibex back into one blank state: empty
' text, hidden, unchecked and enabled.
Partial Module Module1

    ''' <summary>
    ''' Takes no arguments and returns nothing; it only writes to the controls' properties, so
    ''' calling it twice in a row leaves the same result as calling it once. Afterwards every one of
    ''' the 44 controls is in the same state whatever it was before. For example, a control that
    ''' showed "X", was visible, checked and disabled ends with empty text, hidden, unchecked and
    ''' enabled. Each control is named directly, so a control removed from or renamed on the form
    ''' stops the code from compiling. A control added to the form is not touched unless a line is
    ''' added to each of the four groups below.
    ''' </summary>
    Public Sub ClearBtn4()
        ' Text is cleared before any other property changes, so that code run by the later
        ' property changes finds the captions already empty. Every control from 1 to 44 gets an
        ' empty string, including ones already blank.
        frmCyvibex.Btn4_1.Text = ""
        frmCyvibex.Btn4_2.Text = ""
        frmCyvibex.Btn4_3.Text = ""
        frmCyvibex.Btn4_4.Text = ""
        frmCyvibex.Btn4_5.Text = ""
        frmCyvibex.Btn4_6.Text = ""
        frmCyvibex.Btn4_7.Text = ""
        frmCyvibex.Btn4_8.Text = ""
        frmCyvibex.Btn4_9.Text = ""
        frmCyvibex.Btn4_10.Text = ""
        frmCyvibex.Btn4_11.Text = ""
        frmCyvibex.Btn4_12.Text = ""
        frmCyvibex.Btn4_13.Text = ""
        frmCyvibex.Btn4_14.Text = ""
        frmCyvibex.Btn4_15.Text = ""
        frmCyvibex.Btn4_16.Text = ""
        frmCyvibex.Btn4_17.Text = ""
        frmCyvibex.Btn4_18.Text = ""
        frmCyvibex.Btn4_19.Text = ""
        frmCyvibex.Btn4_20.Text = ""
        frmCyvibex.Btn4_21.Text = ""
        frmCyvibex.Btn4_22.Text = ""
        frmCyvibex.Btn4_23.Text = ""
        frmCyvibex.Btn4_24.Text = ""
        frmCyvibex.Btn4_25.Text = ""
        frmCyvibex.Btn4_26.Text = ""
        frmCyvibex.Btn4_27.Text = ""
        frmCyvibex.Btn4_28.Text = ""
        frmCyvibex.Btn4_29.Text = ""
        frmCyvibex.Btn4_30.Text = ""
        frmCyvibex.Btn4_31.Text = ""
        frmCyvibex.Btn4_32.Text = ""
        frmCyvibex.Btn4_33.Text = ""
        frmCyvibex.Btn4_34.Text = ""
        frmCyvibex.Btn4_35.Text = ""
        frmCyvibex.Btn4_36.Text = ""
        frmCyvibex.Btn4_37.Text = ""
        frmCyvibex.Btn4_38.Text = ""
        frmCyvibex.Btn4_39.Text = ""
        frmCyvibex.Btn4_40.Text = ""
        frmCyvibex.Btn4_41.Text = ""
        frmCyvibex.Btn4_42.Text = ""
        frmCyvibex.Btn4_43.Text = ""
        frmCyvibex.Btn4_44.Text = ""

        ' Hiding comes second, before Checked is reset. Any change handlers raised by unchecking
        ' therefore run while the controls are already hidden. Moving this group below the Checked
        ' group would change the state those handlers see.
        frmCyvibex.Btn4_1.Visible = False
        frmCyvibex.Btn4_2.Visible = False
        frmCyvibex.Btn4_3.Visible = False
        frmCyvibex.Btn4_4.Visible = False
        frmCyvibex.Btn4_5.Visible = False
        frmCyvibex.Btn4_6.Visible = False
        frmCyvibex.Btn4_7.Visible = False
        frmCyvibex.Btn4_8.Visible = False
        frmCyvibex.Btn4_9.Visible = False
        frmCyvibex.Btn4_10.Visible = False
        frmCyvibex.Btn4_11.Visible = False
        frmCyvibex.Btn4_12.Visible = False
        frmCyvibex.Btn4_13.Visible = False
        frmCyvibex.Btn4_14.Visible = False
        frmCyvibex.Btn4_15.Visible = False
        frmCyvibex.Btn4_16.Visible = False
        frmCyvibex.Btn4_17.Visible = False
        frmCyvibex.Btn4_18.Visible = False
        frmCyvibex.Btn4_19.Visible = False
        frmCyvibex.Btn4_20.Visible = False
        frmCyvibex.Btn4_21.Visible = False
        frmCyvibex.Btn4_22.Visible = False
        frmCyvibex.Btn4_23.Visible = False
        frmCyvibex.Btn4_24.Visible = False
        frmCyvibex.Btn4_25.Visible = False
        frmCyvibex.Btn4_26.Visible = False
        frmCyvibex.Btn4_27.Visible = False
        frmCyvibex.Btn4_28.Visible = False
        frmCyvibex.Btn4_29.Visible = False
        frmCyvibex.Btn4_30.Visible = False
        frmCyvibex.Btn4_31.Visible = False
        frmCyvibex.Btn4_32.Visible = False
        frmCyvibex.Btn4_33.Visible = False
        frmCyvibex.Btn4_34.Visible = False
        frmCyvibex.Btn4_35.Visible = False
        frmCyvibex.Btn4_36.Visible = False
        frmCyvibex.Btn4_37.Visible = False
        frmCyvibex.Btn4_38.Visible = False
        frmCyvibex.Btn4_39.Visible = False
        frmCyvibex.Btn4_40.Visible = False
        frmCyvibex.Btn4_41.Visible = False
        frmCyvibex.Btn4_42.Visible = False
        frmCyvibex.Btn4_43.Visible = False
        frmCyvibex.Btn4_44.Visible = False

        ' Setting Checked to False may raise a change event on each control that was checked. No
        ' event is raised for one that was already unchecked. Because all controls are cleared
        ' together in this one pass, none stays checked from the previous use. Code that reads
        ' Checked to find the chosen control will find none until something sets it again.
        frmCyvibex.Btn4_1.Checked = False
        frmCyvibex.Btn4_2.Checked = False
        frmCyvibex.Btn4_3.Checked = False
        frmCyvibex.Btn4_4.Checked = False
        frmCyvibex.Btn4_5.Checked = False
        frmCyvibex.Btn4_6.Checked = False
        frmCyvibex.Btn4_7.Checked = False
        frmCyvibex.Btn4_8.Checked = False
        frmCyvibex.Btn4_9.Checked = False
        frmCyvibex.Btn4_10.Checked = False
        frmCyvibex.Btn4_11.Checked = False
        frmCyvibex.Btn4_12.Checked = False
        frmCyvibex.Btn4_13.Checked = False
        frmCyvibex.Btn4_14.Checked = False
        frmCyvibex.Btn4_15.Checked = False
        frmCyvibex.Btn4_16.Checked = False
        frmCyvibex.Btn4_17.Checked = False
        frmCyvibex.Btn4_18.Checked = False
        frmCyvibex.Btn4_19.Checked = False
        frmCyvibex.Btn4_20.Checked = False
        frmCyvibex.Btn4_21.Checked = False
        frmCyvibex.Btn4_22.Checked = False
        frmCyvibex.Btn4_23.Checked = False
        frmCyvibex.Btn4_24.Checked = False
        frmCyvibex.Btn4_25.Checked = False
        frmCyvibex.Btn4_26.Checked = False
        frmCyvibex.Btn4_27.Checked = False
        frmCyvibex.Btn4_28.Checked = False
        frmCyvibex.Btn4_29.Checked = False
        frmCyvibex.Btn4_30.Checked = False
        frmCyvibex.Btn4_31.Checked = False
        frmCyvibex.Btn4_32.Checked = False
        frmCyvibex.Btn4_33.Checked = False
        frmCyvibex.Btn4_34.Checked = False
        frmCyvibex.Btn4_35.Checked = False
        frmCyvibex.Btn4_36.Checked = False
        frmCyvibex.Btn4_37.Checked = False
        frmCyvibex.Btn4_38.Checked = False
        frmCyvibex.Btn4_39.Checked = False
        frmCyvibex.Btn4_40.Checked = False
        frmCyvibex.Btn4_41.Checked = False
        frmCyvibex.Btn4_42.Checked = False
        frmCyvibex.Btn4_43.Checked = False
        frmCyvibex.Btn4_44.Checked = False

        ' Enabling comes last and applies to every control, so any control disabled in earlier use
        ' is usable again. The controls stay hidden at this point. Later code only has to set Text
        ' and make a control Visible to show it ready to click, with no need to re-enable it
        ' first.
        frmCyvibex.Btn4_1.Enabled = True
        frmCyvibex.Btn4_2.Enabled = True
        frmCyvibex.Btn4_3.Enabled = True
        frmCyvibex.Btn4_4.Enabled = True
        frmCyvibex.Btn4_5.Enabled = True
        frmCyvibex.Btn4_6.Enabled = True
        frmCyvibex.Btn4_7.Enabled = True
        frmCyvibex.Btn4_8.Enabled = True
        frmCyvibex.Btn4_9.Enabled = True
        frmCyvibex.Btn4_10.Enabled = True
        frmCyvibex.Btn4_11.Enabled = True
        frmCyvibex.Btn4_12.Enabled = True
        frmCyvibex.Btn4_13.Enabled = True
        frmCyvibex.Btn4_14.Enabled = True
        frmCyvibex.Btn4_15.Enabled = True
        frmCyvibex.Btn4_16.Enabled = True
        frmCyvibex.Btn4_17.Enabled = True
        frmCyvibex.Btn4_18.Enabled = True
        frmCyvibex.Btn4_19.Enabled = True
        frmCyvibex.Btn4_20.Enabled = True
        frmCyvibex.Btn4_21.Enabled = True
        frmCyvibex.Btn4_22.Enabled = True
        frmCyvibex.Btn4_23.Enabled = True
        frmCyvibex.Btn4_24.Enabled = True
        frmCyvibex.Btn4_25.Enabled = True
        frmCyvibex.Btn4_26.Enabled = True
        frmCyvibex.Btn4_27.Enabled = True
        frmCyvibex.Btn4_28.Enabled = True
        frmCyvibex.Btn4_29.Enabled = True
        frmCyvibex.Btn4_30.Enabled = True
        frmCyvibex.Btn4_31.Enabled = True
        frmCyvibex.Btn4_32.Enabled = True
        frmCyvibex.Btn4_33.Enabled = True
        frmCyvibex.Btn4_34.Enabled = True
        frmCyvibex.Btn4_35.Enabled = True
        frmCyvibex.Btn4_36.Enabled = True
        frmCyvibex.Btn4_37.Enabled = True
        frmCyvibex.Btn4_38.Enabled = True
        frmCyvibex.Btn4_39.Enabled = True
        frmCyvibex.Btn4_40.Enabled = True
        frmCyvibex.Btn4_41.Enabled = True
        frmCyvibex.Btn4_42.Enabled = True
        frmCyvibex.Btn4_43.Enabled = True
        ' After this line the four groups have covered the same 44 controls in the same order. Any
        ' change to the set of controls has to be made in all four groups to keep their states
        ' matching.
        frmCyvibex.Btn4_44.Enabled = True
    End Sub


End Module
