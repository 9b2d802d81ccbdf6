' Sizes and shows the tab navigation controls on frmCyvibex from the first four characters of
' ActiveTab and the shared TabbCount, TabbQty and LocalPathActive values. Combo1's width is
' settled first and the tab label is sized from it. The buttons are then enabled and shown, and
' both status strips are laid out last.
Partial Module Module1

    Public Sub SortNavigationButtons()
        frmCyvibex.Combo1.Width = 200
        ' A matching prefix widens the combo. For example, "Gspr..." gives 300, so the label
        ' becomes 422 with a local path or 295 without.
        If Mid(ActiveTab, 1, 4) = "Gflt" Or Mid(ActiveTab, 1, 4) = "Gspr" Or Mid(ActiveTab, 1, 4) = "Ftsw" Or Mid(ActiveTab, 1, 4) = "Ftsc" Then
            frmCyvibex.Combo1.Width = 300
        End If
        If Mid(ActiveTab, 1, 4) = "Gpas" Then
            frmCyvibex.Combo1.Width = 250
        End If
        ' This must follow the width choices above, because the label width is derived from the
        ' final Combo1.Width.
        If LocalPathActive Then
            frmCyvibex.StatusStrip_Tab_Label.Width = frmCyvibex.Combo1.Width + 122
        Else
            frmCyvibex.StatusStrip_Tab_Label.Width = frmCyvibex.Combo1.Width - 5
        End If
        ' At the first tab the back buttons are disabled. At the last tab the forward buttons are
        ' disabled, so a single tab disables all four.
        If TabbCount = 1 Then
            frmCyvibex.ToolStripButton1.Enabled = False
            frmCyvibex.ToolStripButton2.Enabled = False
        Else
            frmCyvibex.ToolStripButton1.Enabled = True
            frmCyvibex.ToolStripButton2.Enabled = True
        End If
        If TabbCount = TabbQty Then
            frmCyvibex.ToolStripButton3.Enabled = False
            frmCyvibex.ToolStripButton4.Enabled = False
        Else
            frmCyvibex.ToolStripButton3.Enabled = True
            frmCyvibex.ToolStripButton4.Enabled = True
        End If
        ' With only one tab there is nothing to navigate, so every control is hidden.
        If TabbQty = 1 Then
            frmCyvibex.ToolStripButton1.Visible = False
            frmCyvibex.ToolStripButton2.Visible = False
            frmCyvibex.ToolStripButton3.Visible = False
            frmCyvibex.ToolStripButton4.Visible = False
            frmCyvibex.Combo1.Visible = False
            frmCyvibex.StatusStrip_Tab_Label.Visible = False
        Else
            frmCyvibex.StatusStrip_Tab_Label.Visible = True
            If LocalPathActive Then
                frmCyvibex.ToolStripButton1.Visible = True
                frmCyvibex.ToolStripButton2.Visible = True
                frmCyvibex.ToolStripButton3.Visible = True
                frmCyvibex.ToolStripButton4.Visible = True
                frmCyvibex.Combo1.Visible = True
            Else
                ' Without a local path, the combo stays visible but all four buttons are hidden.
                frmCyvibex.ToolStripButton1.Visible = False
                frmCyvibex.ToolStripButton2.Visible = False
                frmCyvibex.ToolStripButton3.Visible = False
                frmCyvibex.ToolStripButton4.Visible = False
                frmCyvibex.Combo1.Visible = True
            End If
        End If
        ' Mono doesn't lay the strips out again after an item's width changes.
        frmCyvibex.StatusStrip2.PerformLayout()
        frmCyvibex.StatusStrip3.PerformLayout()
    End Sub
End Module
