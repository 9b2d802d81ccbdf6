' Handles the main window's item buttons, sub-sector tabs, tab-list stepping, printing, settings
' and search toggles, and exit, and fills the status strip with user and release text. Item
' buttons store a number in ItemSelected and leave the work to Btn6Selected. Tab and stepping
' handlers set ActiveSubSector or ActiveTab, persist it, then call Clicker to refresh the view.
' The save comes before Clicker in each of them. SettingsFormOpen and SearchFormOpen are shared
' flags that track whether this window opened those forms.
Partial Public Class frmCyvibex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each Btn6 handler passes its item number (4 to 9 here) through the shared ItemSelected
    ''' field, because Btn6Selected takes no argument.
    ''' </summary>
    Private Sub Btn6_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn6_4.Click
        ItemSelected = 4
        Btn6Selected()
    End Sub

    Private Sub Btn6_5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn6_5.Click
        ItemSelected = 5
        Btn6Selected()
    End Sub

    Private Sub Btn6_6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn6_6.Click
        ItemSelected = 6
        Btn6Selected()
    End Sub

    Private Sub Btn6_7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn6_7.Click
        ItemSelected = 7
        Btn6Selected()
    End Sub

    Private Sub Btn6_8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn6_8.Click
        ItemSelected = 8
        Btn6Selected()
    End Sub

    Private Sub Btn6_9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn6_9.Click
        ItemSelected = 9
        Btn6Selected()
    End Sub

    ''' <summary>
    ''' Label 5 gets the padded user name, label 6 the company, and label 2 the release number. "
    ''' NetLic" is appended only when NetLicStatus is exactly "NetLicYes", so a company "X" with
    ''' that status shows "X   NetLic". The "" &amp; Company form turns a Nothing company into an
    ''' empty string.
    ''' </summary>
    Private Sub DesigStatusbar1()
        ToolStripStatusLabel5.Text = " " & Namee & "  "
        ToolStripStatusLabel6.Text = ("" & Company & "  ")
        If NetLicStatus = "NetLicYes" Then
            ToolStripStatusLabel6.Text = ToolStripStatusLabel6.Text & " NetLic"
        End If
        ToolStripStatusLabel2.Text = " Release " & VersionNumber & "  "
    End Sub

    ''' <summary>
    ''' The two tab handlers differ only in the sub-sector code, "Ftsw" here and "Vlsw" below. Each
    ''' loads the sub-sector and saves the tab before Clicker redraws.
    ''' </summary>
    Private Sub FittingTab3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FittingTab3.Click
        ActiveSubSector = "Ftsw"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub ValveTab4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValveTab4.Click
        ActiveSubSector = "Vlsw"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub StatusStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StatusStrip1.ItemClicked

    End Sub
    Private Sub StatusStrip2_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StatusStrip2.ItemClicked

    End Sub

    ''' <summary>
    ''' Nothing happens unless AppName is "Cyvibex". Title and text are set before Show, so the
    ''' window opens with this message and not an earlier one.
    ''' </summary>
    Private Sub mnuWeldedBranches_Click(sender As System.Object, e As System.EventArgs) Handles mnuWeldedBranches.Click
        If AppName = "Cyvibex" Then
            frmYesNo.Close()
            frmYesNoTitle = ("Welded Branches")
            frmYesNoText = ("For Weldolets, Elbowlets and Latrolets, Please use Cyvibex-Plus.")
            frmYesNo.Show()
        End If
    End Sub

    Private Sub StatusStrip_Btn1_Label_Click(sender As System.Object, e As System.EventArgs) Handles StatusStrip_Btn1_Label.Click

    End Sub

    Private Sub ToolStripStatusLabel5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripStatusLabel5.Click

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

    Private Sub SupportToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        If IsOnline Then
            System.Diagnostics.Process.Start("http://www.vendor-support.example/Contact/")
        Else
            MsgBox("Not online: Support not available")
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Resume Next lets shutdown carry on past any failing save or Close.
        On Error Resume Next
        ' The current bounds are copied into shared fields first, because SaveSizeAndLocation
        ' stores those fields.
        frmCyvibexTop = Top
        frmCyvibexLeft = Left
        frmCyvibexWidth = Width
        frmCyvibexHeight = Height
        SaveSizeAndLocation()
        frmAbout.Close()
        frmConfigs.Close()
        frmNetLicPath.Close()
        frmDataInput_Fxly.Close()
        frmDataInput_Psiz.Close()
        frmDataInput_Ptem.Close()
        frmDataInput_Pwal.Close()
        frmNetLicPath.Close()
        frmRegister.Close()
        frmYesNo.Close()
        End
    End Sub

    Private Sub StatusStrip3_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StatusStrip3.ItemClicked

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        ' PrintToPreview shows the rendered form on screen instead of sending it to a printer.
        PrintForm1.PrintAction = Printing.PrintAction.PrintToPreview
        PrintForm1.Print()
    End Sub

    Private Sub ToolStripStatusLabel3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripStatusLabel3.Click
        A = A
    End Sub

    Private Sub StatusStrip3_MouseHover(sender As Object, e As System.EventArgs) Handles StatusStrip3.MouseHover

    End Sub

    Private Sub ToolStripMenuItem1_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Reloading the list and index first means the step starts from the stored position. The
        ' index then rises by one and stops at 10, so 9 becomes 10 and 10 stays 10.
        LoadTabList()
        LoadTabListIndex()
        TablistIndex = TablistIndex + 1
        If TablistIndex > 10 Then
            TablistIndex = 10
        End If
        ActiveTab = TabListTab(TablistIndex)
        SaveTabListIndex()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub ToolStripButton9_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripButton9.Click
        ' The first click shows the settings form and sets the flag, and the next click closes it
        ' and clears the flag.
        If SettingsFormOpen = False Then
            SettingsFormOpen = True
            frmConfigs.Show()
        Else
            SettingsFormOpen = False
            frmConfigs.Close()
        End If
    End Sub

    Private Sub ToolStripButton9_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton9.MouseDown

    End Sub

    Private Sub ToolStripButton17_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton17.Click
        ' The form is changed only when the dialog returns OK, so Cancel leaves it untouched.
        Dim frm As New PrintDialog
        frm.UseEXDialog = True
        Dim result As DialogResult
        result = frm.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            PrintForm1.PrinterSettings = frm.PrinterSettings
            ' The window is narrowed to 650 and the strips, menu and Label7 are hidden so they
            ' stay out of the printed image. Afterwards visibility and the width saved in xs are
            ' restored.
            xs = Width
            Width = 650
            StatusStrip1.Visible = False
            StatusStrip2.Visible = False
            StatusStrip3.Visible = False
            MenuStrip1.Visible = False
            Label7.Visible = False
            PrintForm1.PrintAction = Printing.PrintAction.PrintToPrinter
            PrintForm1.Print()
            StatusStrip1.Visible = True
            StatusStrip2.Visible = True
            StatusStrip3.Visible = True
            MenuStrip1.Visible = True
            Label7.Visible = True
            Width = xs
        End If

    End Sub

    Private Sub ToolStripButton15_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton15.Click
        ' Same toggle as the settings button, using SearchFormOpen for the search form.
        If SearchFormOpen = False Then
            SearchFormOpen = True
            frmSearch.Show()
        Else
            SearchFormOpen = False
            frmSearch.Close()
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Mirror of the forward step: the index falls by one and stops at 1, so 2 becomes 1 and 1
        ' stays 1.
        LoadTabList()
        LoadTabListIndex()
        TablistIndex = TablistIndex - 1
        If TablistIndex < 1 Then
            TablistIndex = 1
        End If
        ActiveTab = TabListTab(TablistIndex)
        SaveTabListIndex()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub ToolStripTextBox3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripTextBox3.Click

    End Sub

    Private Sub ToolStripButton18_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton18.Click
        ' Opens the support contact page in the default browser when IsOnline is set, and shows a
        ' message otherwise.
        If IsOnline Then
            System.Diagnostics.Process.Start("http://www.vendor-support.example/Contact/")
        Else
            MsgBox("Not online: Support not available")
        End If
    End Sub

End Class
