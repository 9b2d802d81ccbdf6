' Handlers for the main window's toolbars, menus and form events. They share state through fields
' such as ActiveTab, ActiveSubSector, TabbCount and the frmCyvibex bounds fields. Most handlers
' follow one order: change the shared selection, persist it with SaveActiveTab or SaveSettings,
' then call Clicker. Load sets StartUp to "No" only at its very end, and SizeChanged checks that
' flag. So the resizing done during Load does not reload tabs or settings. Closing and Exit both
' copy the window bounds into the shared fields before calling SaveSizeAndLocation.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Partial Public Class frmCyvibex
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Keeps the first four characters of ActiveTab and appends TabbQty, which jumps to the
        ' last tab of the current group. For example, "Flan3" with TabbQty 7 becomes "Flan7".
        ' TabbCount is not changed here, unlike the previous and next buttons.
        ActiveTab = Trim(Mid(ActiveTab, 1, 4)) & TabbQty
        ' The new tab is saved before Clicker runs, so Clicker works from the stored selection.
        SaveActiveTab()
        WhiteBlock()
        Combo1.ForeColor = Color.White
        Clicker()
    End Sub
    Private Sub frmCyvibex_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub frmCyvibex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        AllBtnsWhite()
    End Sub
    Private Sub frmCyvibex_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Resume Next lets a failure to close any one form skip to the next statement, so every
        ' later Close is still attempted.
        On Error Resume Next

        ' The current bounds are copied into the shared fields first, because SaveSizeAndLocation
        ' is called next with no arguments.
        frmCyvibexTop = Me.Top
        frmCyvibexLeft = Me.Left
        frmCyvibexWidth = Me.Width
        frmCyvibexHeight = Me.Height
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

    End Sub
    Private Sub frmCyvibex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Exactly one of these three calls runs when AppName matches one of the strings exactly;
        ' any other value sets up no menus here.
        If AppName = "Cyvibex" Then DesigMenusForCyvibex()
        If AppName = "Cyvibex-Plus" Then DesigMenusForCyvibexPlus()
        If AppName = "Cyvibex-Pro" Then DesigMenusForCyvibexPro()

        ToolStripButton15.Width = 40



        frmRegister.Close()
        frmNewSplash.Close()

        LoadTabListIndex()
        TablistIndex = TablistIndex
        ' These open-form flags start False, so the About menu item's first click shows the form
        ' rather than closing it.
        AboutFormOpen = False
        SettingsFormOpen = False
        SearchFormOpen = False
        GetNetlicStatus()

        ' Configs, the saved bounds and the combos are loaded before the window is sized and
        ' positioned, so the saved Top and Left are available.
        UploadUserFilePerl()
        LoadConfigs()
        LoadSizeAndLocation()
        DesigCombos()
        DesigClassFaceSchRatingEtc()
        DesigStatusbar1()
        Me.Top = frmCyvibexTop
        Me.Left = frmCyvibexLeft


        ' Height is always reset to 70% of the primary screen height and width to 1.333 times
        ' that, a 4:3 shape, whatever size LoadSizeAndLocation restored. For example, a
        ' 1080-pixel-high screen gives 756 by about 1008. Option Strict Off lets the Double
        ' results convert to Integer.
        Me.Height = Screen.PrimaryScreen.Bounds.Height * 0.7
        Me.Width = Me.Height * 1.333

        ' Top and Left both being zero is treated as "no saved position", so the window is
        ' centred. On 1920 by 1080 this gives Top (1080-756)/2 = 162 and Left (1920-1008)/2 = 456.
        If frmCyvibexTop = 0 And frmCyvibexLeft = 0 Then
            Me.Height = Screen.PrimaryScreen.Bounds.Height * 0.7
            Me.Width = Me.Height * 1.333

            Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
            Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2

        End If

        ' The active tab and settings are loaded only after the size is final, and Clicker then
        ' runs once with both in place.
        LoadActiveTab()
        LoadSettings()
        frmNewStartup.Close()


        Clicker()
        ' Setting StartUp to "No" last keeps the SizeChanged handler from reloading while Load is
        ' still resizing the window.
        StartUp = "No"
    End Sub
    Private Sub frmCyvibex_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Each repaint draws the bitmap field b1 at the client area's top-left corner, unscaled.
        e.Graphics.DrawImage(b1, 0, 0)
    End Sub
    Private Sub frmCyvibex_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Refresh forces a repaint after any resize, so the Paint handler redraws b1.
        Me.Refresh()
    End Sub
    Private Sub frmCyvibex_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        ' The lower strip spans the window, so its spring label puts Find, Quick Print, Settings
        ' and Support at the window's right edge.
        StatusStrip2.Width = Me.ClientSize.Width
        ' Nothing below this runs until Load has finished and set StartUp to "No".
        If StartUp = "No" Then
            ' Label4 to Label7 are hidden when the window is under 500 pixels high. At exactly 500
            ' they stay visible, but the reload below does not run, because it needs both sides
            ' over 500.
            If Me.Height < 500 Then
                Label4.Visible = False
                Label5.Visible = False
                Label6.Visible = False
                Label7.Visible = False
            Else
                Label4.Visible = True
                Label5.Visible = True
                Label6.Visible = True
                Label7.Visible = True
            End If

            ' Each qualifying resize reloads the tab and settings and reruns Clicker, so the
            ' display is rebuilt for the new size.
            If Me.Width > 500 And Me.Height > 500 Then
                LoadActiveTab()
                LoadSettings()
                Clicker()
            End If
        End If
        Me.Refresh()

    End Sub
    Private Sub ConfigsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Closing before Show means the configs form reopens rather than stacking a second show
        ' call on an open one.
        frmConfigs.Close()
        frmConfigs.Show()
    End Sub

    Private Sub ToolStripComboBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ToolStripComboBox2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub
    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ComboClicked = "Yes"

    End Sub
    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ToolStripComboBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ToolStripComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Changes are saved and redrawn only when DesigCombosActive is "No". While that flag holds
        ' any other value, selection changes are ignored.
        If DesigCombosActive = "No" Then
            SaveSettings()
            Clicker()
        End If
    End Sub
    Private Sub ToolStripComboBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub ToolStripComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DesigCombosActive = "No" Then
        End If
    End Sub
    Private Sub ToolStripComboBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ToolStripComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DesigCombosActive = "No" Then
        End If
    End Sub
    Private Sub ToolStrip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllBtnsWhite()
    End Sub
    Private Sub ToolStrip1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If LocalPathActive = True Then
        End If
    End Sub
    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub

    Private Sub ToolStripComboBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ToolStripComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The command is chosen by the combo's exact text. Only one test can match per change, and
        ' text matching none of these does nothing.
        If ToolStripComboBox6.Text = "Copy to V11" Then CopyToV11()
        If ToolStripComboBox6.Text = "View Database 1" Then ViewDataBase1()
        If ToolStripComboBox6.Text = "View Database 2" Then ViewDataBase2()
        If ToolStripComboBox6.Text = "Check Current Tab" Then frmChecker.Show()
        If ToolStripComboBox6.Text = "Load Dxf" Then LoadDxf()
        If ToolStripComboBox6.Text = "Initialize for distribution" Then InitializeforDistribution()
        If ToolStripComboBox6.Text = "Save Default Tabs" Then AddDefaultSettings()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' The AboutFormOpen flag, not the form itself, decides whether this click shows or closes
        ' the About form.
        If AboutFormOpen = False Then
            AboutFormOpen = True
            frmAbout.Show()
        Else
            AboutFormOpen = False
            frmAbout.Close()
        End If
    End Sub
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Advances one tab but never past TabbQty. TabArray is indexed from 1, so for example
        ' TabbCount 3 with TabbQty 5 becomes 4 and selects TabArray(4).
        If TabbCount < TabbQty Then
            TabbCount = TabbCount + 1
            ActiveTab = TabArray(TabbCount)
            SaveActiveTab()
            WhiteBlock()
            Combo1.ForeColor = Color.White
            Clicker()
        End If
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Steps back one tab but never below 1, the lowest index used in TabArray.
        If TabbCount > 1 Then
            TabbCount = TabbCount - 1
            ActiveTab = TabArray(TabbCount)
            SaveActiveTab()
            WhiteBlock()
            Combo1.ForeColor = Color.White
            Clicker()
        End If
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Keeps the four-character group prefix and appends "1" to select the first tab, so
        ' "Pipe4" becomes "Pipe1". TabbCount is left unchanged.
        ActiveTab = Trim(Mid(ActiveTab, 1, 4)) & "1"
        SaveActiveTab()
        WhiteBlock()
        Combo1.ForeColor = Color.White
        Clicker()
    End Sub
    Private Sub FlangesASMEB165ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFlanges.Click

    End Sub
    Private Sub FittingsButtWeldedASMEB169ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFittings.Click

    End Sub
    Private Sub ValvesFlangedASMEB16102009ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGaskets.Click

    End Sub
    Private Sub MenuStrip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuStrip1.Click
        AllBtnsWhite()
    End Sub

    Private Sub MenuStrip1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuStrip1.DoubleClick
        ' The double-click toggles the hidden command box and its combo together, and only when
        ' LocalPathActive is set.
        If LocalPathActive Then
            ToolStripButton15.Width = 40
            If ToolStripTextBox3.Visible = False Then
                ToolStripTextBox3.Visible = True
                ToolStripComboBox6.Visible = True
            Else
                ToolStripTextBox3.Visible = False
                ToolStripComboBox6.Visible = False
            End If
        End If
        ' The text box shows TablistIndex on every double-click, whether or not it is visible.
        ToolStripTextBox3.Text = TablistIndex

    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub
    Private Sub PipeASMEASMEB36ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Every subsector handler sets the four-character code, loads that subsector, saves the
        ' tab, then calls Clicker. That order ensures the saved tab comes from the newly loaded
        ' subsector.
        ActiveSubSector = "Pipe"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ActiveSubSector = "Flan"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
    Private Sub ASMEB167SeriesAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ActiveSubSector = "Flaa"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
    Private Sub ASMEB167SeriesBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlangeTab3.Click

        ' The base edition only shows a notice. The title and text fields are set before Show, and
        ' the close just before means a form already open is closed before it is shown again with
        ' these values.
        If AppName = "Cyvibex" Then
            frmYesNo.Close()
            frmYesNoTitle = "ASME B16.47 Series B Flanges"
            frmYesNoText = "For ASME B16.47 Series B Flanges, Please use Cyvibex-Plus."
            frmYesNo.Show()
        End If

        ' Any AppName other than "Cyvibex" switches to the "Flap" subsector in the usual load,
        ' save, redraw order.
        If AppName <> "Cyvibex" Then
            ActiveSubSector = "Flap"
            LoadActiveSubSector()
            SaveActiveTab()
            Clicker()
        End If


    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' End stops the program at once, so the window bounds are copied and saved before it.
        frmCyvibexTop = Me.Top
        frmCyvibexLeft = Me.Left
        frmCyvibexWidth = Me.Width
        frmCyvibexHeight = Me.Height
        SaveSizeAndLocation()
        End

    End Sub

    Private Sub ToolStripComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = A
    End Sub

    Private Sub ToolStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked

    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub ToolStripDropDownButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.Click
        ' Black marks the button as opened. Picking a class from its list turns it back to white.
        ToolStripDropDownButton1.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripDropDownButton1_DisplayStyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.DisplayStyleChanged

    End Sub

    Private Sub ToolStripDropDownButton1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripDropDownButton1.MouseUp


    End Sub

    Private Sub SssToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SssToolStripMenuItem.Click
        ToolStripDropDownButton1.Text = "ggg"
    End Sub

    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SaveSettings()
        Clicker()
    End Sub

    Private Sub ToolStripMenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem23.Click
        ' The chosen class text is shown on the button and stored in ASMEClass, then saved before
        ' Clicker redraws.
        ToolStripDropDownButton1.Text = ToolStripMenuItem23.Text
        ToolStripDropDownButton1.ForeColor = Color.White
        ASMEClass = ToolStripMenuItem23.Text
        SaveSettings()
        Clicker()
    End Sub
    Private Sub Combo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Combo1_Tab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The tab is identified by the clicked item's text, which is passed through the shared
        ' field A to Combo1_Selected.
        Combo1.ForeColor = Color.White
        A = Combo1_Tab1.Text
        Combo1_Selected()
    End Sub
    ''' <summary>
    ''' Searches TitleArray from 1 to TitleArrayQty for a title equal to A and takes the tab at the
    ''' same index. If titles repeat, the last match wins. If nothing matches, ActiveTab keeps its
    ''' old value but is still saved and redrawn. For example, a match at index 2 selects
    ''' TabArray(2).
    ''' </summary>
    Sub Combo1_Selected()

        WhiteBlock()
        Combo1.ForeColor = Color.White
        For i = 1 To TitleArrayQty Step 1
            If TitleArray(i) = A Then
                ActiveTab = TabArray(i)
            End If
        Next
        SaveActiveTab()
        Clicker()
    End Sub
    Private Sub Combo1_Tab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Combo1.ForeColor = Color.White
        A = Combo1_Tab2.Text
        Combo1_Selected()
    End Sub
    Private Sub Combo1_Tab3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Combo1.ForeColor = Color.White
        A = Combo1_Tab3.Text
        Combo1_Selected()
    End Sub
    Private Sub Combo1_Tab4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' From this item on, the white colour comes only from Combo1_Selected, which sets it
        ' itself.
        A = Combo1_Tab4.Text
        Combo1_Selected()
    End Sub
    Private Sub Combo1_Tab5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab5.Text
        Combo1_Selected()
    End Sub
    Private Sub Combo1_Tab6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab6.Text
        Combo1_Selected()
    End Sub
    Private Sub Combo1_Tab7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab7.Text
        Combo1_Selected()
    End Sub
    Private Sub Combo1_Tab8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab8.Text
        Combo1_Selected()
    End Sub
    Private Sub Combo1_Tab9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab9.Text
        Combo1_Selected()
    End Sub
    Private Sub Combo1_Tab10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab10.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab11.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab12.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab13.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab14.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab15.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab16.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab17.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab18.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab19.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab20.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab21.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab22.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab23.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab24.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab25.Text
        Combo1_Selected()
    End Sub

    Private Sub Combo1_Tab26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        A = Combo1_Tab26.Text
        Combo1_Selected()
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuValves.Click

    End Sub

    Private Sub ButtweldedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FittingTab1.Click
        ' The butt-welded fittings item uses the "Ftbw" subsector code.
        ActiveSubSector = "Ftbw"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
    Private Sub New2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlangeTab1.Click
        ActiveSubSector = "Flan"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub

    Private Sub ComboSize_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ComboASMEClass_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Combo1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub FlangeTab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlangeTab2.Click

        ' This is the same edition check as the Series B item. The base edition gets a notice, and
        ' other editions switch to "Flaa".
        If AppName = "Cyvibex" Then
            frmYesNo.Close()
            frmYesNoTitle = "ASME B16.47 Series A Flanges"
            frmYesNoText = "For ASME B16.47 Series A Flanges, Please use Cyvibex-Plus."
            frmYesNo.Show()
        End If

        If AppName <> "Cyvibex" Then
            ActiveSubSector = "Flaa"
            LoadActiveSubSector()
            SaveActiveTab()
            Clicker()
        End If

    End Sub
    Private Sub ComboFace_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub MenuStrip1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuStrip1.MouseEnter
        ' Entering the menu strip or any of the four tab buttons calls AllBtnsWhite, the same
        ' reset used by the form and strip click handlers.
        AllBtnsWhite()
    End Sub
    Private Sub ToolStripButton4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        AllBtnsWhite()
    End Sub
    Private Sub ToolStripButton3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        AllBtnsWhite()
    End Sub
    Private Sub ToolStripButton2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        AllBtnsWhite()
    End Sub
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        AllBtnsWhite()
    End Sub
    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPipe.Click

    End Sub
    Private Sub PipeTab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PipeTab1.Click
        ' The pipe tab item does the same as the other pipe menu handler: select "Pipe", load it,
        ' save the tab and redraw.
        ActiveSubSector = "Pipe"
        LoadActiveSubSector()
        SaveActiveTab()
        Clicker()
    End Sub
End Class
