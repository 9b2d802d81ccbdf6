' Shared module state drives these routines: a sector list read from a settings file, unit and
' database settings, and the active data table. LoadSectors fills the Sector and DbaseQty arrays,
' and KillBaks uses them to delete backup files in each sector's database folder. Two routines
' enable groups of menu items and tabs on frmCyvibex. Each BlnuN routine sets tab state and unit
' factors, builds a database name and loads it through LoadDataBase1. It then clamps MainSize to
' the loaded rows, sets up buttons and checks the selected row before writing header labels and
' calling GotoForm.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO


Partial Module Module1
    Public Sub KillBaks()


        'The Sectors drop down arrays come from the database folder
        On Error Resume Next
        Call LoadSectors()

        ' Sector names sit at odd indices, so G=2 reads Sector(3); only names exactly four
        ' characters long get their folder cleaned.
        For G = 1 To SectorQty
            If Len(Sector(2 * G - 1)) = 4 Then

                A = Sector(2 * G - 1)

                Application.DoEvents()
                Kill("Database/" & A & "/*.bak")
            End If
        Next G
    End Sub

    ''' <summary>
    ''' Lines alternate between a sector name and its DbaseQty value, but both share the running
    ''' index c, so names land at odd indices and quantities at even ones: Sector(1), DbaseQty(2),
    ''' Sector(3), DbaseQty(4).
    ''' </summary>
    Public Sub LoadSectors()

        Any_x = 1
        c = 1
        Dim FILE_NAME As String = "Database\Gensets\Sectors.set"
        Using objReader As New System.IO.StreamReader(FILE_NAME)

            Do While objReader.Peek() > -1

                FileLine = objReader.ReadLine() 'Read From File

                If Any_x = 1 Then
                    Sector(c) = FileLine
                End If
                If Any_x = 2 Then
                    DbaseQty(c) = FileLine
                End If
                c = c + 1
                ' Any_x cycles 1,2,1,2 to pick which array receives the current line.
                Any_x = Any_x + 1
                If Any_x = 3 Then
                    Any_x = 1
                End If
            Loop

        End Using

        ' c ends one past the last line read, so six lines give c=7 and SectorQty=3.
        SectorQty = (c - 1) / 2
    End Sub

    ''' <summary>
    ''' Enables a smaller set of menus and tabs than TurnOnDevMenus.
    ''' </summary>
    Public Sub TurnOnBetaMenus()

        frmCyvibex.mnuFlanges.Enabled = True
        frmCyvibex.FlangeTab1.Enabled = True
        frmCyvibex.FlangeTab2.Enabled = True
        frmCyvibex.mnuFittings.Enabled = True
        frmCyvibex.FittingTab1.Enabled = True

        frmCyvibex.mnuValves.Enabled = True
        frmCyvibex.ValveTab1.Enabled = True
        frmCyvibex.mnuPipe.Enabled = True
        frmCyvibex.PipeTab1.Enabled = True

    End Sub

    Public Sub TurnOnDevMenus()
        frmCyvibex.mnuFlanges.Enabled = True
        frmCyvibex.FlangeTab1.Enabled = True
        frmCyvibex.FlangeTab2.Enabled = True
        frmCyvibex.FlangeTab3.Enabled = True
        frmCyvibex.FlangeTab4.Enabled = True
        frmCyvibex.FlangeTab5.Enabled = True
        frmCyvibex.FlangeTab6.Enabled = True
        frmCyvibex.FlangeTab7.Enabled = True
        frmCyvibex.FlangeTab8.Enabled = True
        frmCyvibex.FlangeTab9.Enabled = True
        frmCyvibex.FlangeTab10.Enabled = True
        frmCyvibex.FlangeTab11.Enabled = True

        frmCyvibex.mnuFittings.Enabled = True
        frmCyvibex.FittingTab1.Enabled = True
        frmCyvibex.FittingTab2.Enabled = True
        frmCyvibex.FittingTab3.Enabled = True

        frmCyvibex.mnuGaskets.Enabled = True
        frmCyvibex.GasketTab1.Enabled = True
        frmCyvibex.GasketTab2.Enabled = True
        frmCyvibex.GasketTab3.Enabled = True

        frmCyvibex.mnuValves.Enabled = True
        frmCyvibex.ValveTab1.Enabled = True
        frmCyvibex.ValveTab2.Enabled = True
        frmCyvibex.ValveTab3.Enabled = True
        frmCyvibex.ValveTab4.Enabled = True

        frmCyvibex.mnuLineBlanks.Enabled = True

        frmCyvibex.mnuPipe.Enabled = True
        frmCyvibex.PipeTab1.Enabled = True
        frmCyvibex.PipeTab2.Enabled = True

        frmCyvibex.mnuWeldedBranches.Enabled = True
        frmCyvibex.WeldedBranchTab1.Enabled = True
        frmCyvibex.WeldedBranchTab2.Enabled = True

        frmCyvibex.mnuNuts.Enabled = True

        frmCyvibex.mnuStrainers.Enabled = True
        frmCyvibex.StrainersTab1.Enabled = True
        frmCyvibex.StrainersTab2.Enabled = True
        frmCyvibex.StrainersTab3.Enabled = True
        frmCyvibex.StrainersTab4.Enabled = True
        frmCyvibex.StrainersTab5.Enabled = True

        frmCyvibex.mnuSpacing.Enabled = True


    End Sub
    ''' <summary>
    ''' Uses the shared dia and Length values: dia=100 and Length=1000 give 3.14*10000/4*1000 =
    ''' 7,850,000, times 7.8/1000000 = 61.23.
    ''' </summary>
    Public Sub CalcCylWeight()
        Weight = (3.14 * (dia ^ 2) / 4 * Length) * 7.8 / 1000000
    End Sub

    ''' <summary>
    ''' Configures tab 1 of 4 and loads its data before showing it; the order matters because the
    ''' size check and headers read ActiveDba, which LoadDataBase1 fills.
    ''' </summary>
    Public Sub Blnu1()

        SubTab = "Blnu1a"
        TabbCount = 1
        TabbQty = 4
        MinMainSize = 3

        ' Imperial mode converts stored weights with 2.20462 and dimensions with 25.4; metric uses
        ' factors of 1 and no inch sign.
        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            ' Trim removes the leading space Str adds to a positive number, and Mid drops the last
            ' character of ASMEClass, so ASMEClass must not be empty; RTJ faces switch the prefix
            ' to Blnu1a_.
            DataBaseName1 = "Blnu1_" & Trim(Str(ASMEClassIndex)) & "_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1) & "_Inches"
            If Face = "RTJ" Then DataBaseName1 = "Blnu1a_" & Trim(Str(ASMEClassIndex)) & "_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Blnu1_" & Trim(Str(ASMEClassIndex)) & "_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1) & "_Millimetres"
            If Face = "RTJ" Then DataBaseName1 = "Blnu1a_" & Trim(Str(ASMEClassIndex)) & "_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1) & "_Millimetres"
        End If

        DataFolder1 = "Blnu"
        Sensor1 = 3
        Call LoadDataBase1()

        ' When the current size row is past the end of the loaded table, MainSize drops to the
        ' last row and the change is saved before continuing.
        If MainSize > LineQtyDbase1 Then


            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        frmCyvibex.Btn3.ToolTipText = "Face Type"
        Call DesigBtns()
        ChkType = "U_F_C_Z"
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        ' Column Sensor1 (3) of the selected row being blank or N/A means this size, class and
        ' face combination has no data, so the headers and GotoForm are skipped.
        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeClassFaceType()
            Exit Sub
        End If

        Call Blnu1_Headers()
        Call GotoForm()

    End Sub

    ''' <summary>
    ''' Uses the same Blnu1 database names as Blnu1, but shows tab 2 with its own headers.
    ''' </summary>
    Public Sub Blnu2()

        SubTab = "Blnu2a"

        TabbCount = 2
        TabbQty = 4
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            DataBaseName1 = "Blnu1_" & Trim(Str(ASMEClassIndex)) & "_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1) & "_Inches"
            If Face = "RTJ" Then DataBaseName1 = "Blnu1a_" & Trim(Str(ASMEClassIndex)) & "_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Blnu1_" & Trim(Str(ASMEClassIndex)) & "_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1) & "_Millimetres"
            If Face = "RTJ" Then DataBaseName1 = "Blnu1a_" & Trim(Str(ASMEClassIndex)) & "_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1) & "_Millimetres"
        End If

        DataFolder1 = "Blnu"
        Sensor1 = 3
        Call LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        frmCyvibex.Btn3.ToolTipText = "Face Type"
        Call DesigBtns()
        ChkType = "U_F_C_Z"
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeClassFaceType()
            Exit Sub
        End If

        Call Blnu2_Headers()
        Call GotoForm()

    End Sub

    ''' <summary>
    ''' Tabs 3 and 4 read the Blnu3 database, have no RTJ variant and leave the face button without
    ''' a tooltip; ChkType omits F accordingly.
    ''' </summary>
    Public Sub Blnu3()

        SubTab = "Blnu3a"

        TabbCount = 3
        TabbQty = 4
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            DataBaseName1 = "Blnu3_" & Trim(Str(ASMEClassIndex)) & "_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Blnu3_" & Trim(Str(ASMEClassIndex)) & "_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1) & "_Millimetres"
        End If

        DataFolder1 = "Blnu"
        Sensor1 = 3
        Call LoadDataBase1()

        If MainSize > LineQtyDbase1 Then

            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        Call DesigBtns()
        ChkType = "U_C_Z"
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeClassFaceType()
            Exit Sub
        End If

        Call Blnu3_Headers()
        Call GotoForm()

    End Sub

    ''' <summary>
    ''' Same setup as Blnu3 but registered as tab 4.
    ''' </summary>
    Public Sub Blnu4()

        SubTab = "Blnu4a"
        TabbCount = 4
        TabbQty = 4
        MinMainSize = 3

        If Units = "Imperial" Then
            Inchsign = Chr(34)
            WeightFactor = 2.20462
            DimFactor = 25.4
            WeightSign = "lb"
            DataBaseName1 = "Blnu3_" & Trim(Str(ASMEClassIndex)) & "_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1) & "_Inches"
        Else
            Inchsign = ""
            WeightFactor = 1
            DimFactor = 1
            WeightSign = "kg"
            DataBaseName1 = "Blnu3_" & Trim(Str(ASMEClassIndex)) & "_" & Mid(ASMEClass, 1, Len(ASMEClass) - 1) & "_Millimetres"
        End If

        DataFolder1 = "Blnu"
        Sensor1 = 3
        Call LoadDataBase1()

        If MainSize > LineQtyDbase1 Then
            MainSize = LineQtyDbase1
            Call SaveSettings()
            Call Clicker()
        End If

        frmCyvibex.Btn1.ToolTipText = "Size"
        frmCyvibex.Btn2.ToolTipText = "ASME Class"
        Call DesigBtns()
        ChkType = "U_C_Z"
        frmCyvibex.Btn2_3.Enabled = False
        ASMEClassEnabled(3) = False

        If ActiveDba(1, MainSize, Sensor1) = "" Or ActiveDba(1, MainSize, Sensor1) = "N/A" Then
            Call ErrorMessageSizeClassFaceType()
            Exit Sub
        End If

        Call Blnu4_Headers()
        Call GotoForm()

    End Sub

    Public Sub Blnu1_Headers()

        ' The label joins the size from column ListCol with the units sign, title, class and face.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face

        ' Val turns a non-numeric cell into 0; the weight is converted and then rounded to two
        ' decimals, so 10.5 kg in imperial mode shows 23.15lb.
        TempString = System.Math.Round(Val(ActiveDba(1, MainSize, 12)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign

        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        ' Label7 sits 8 pixels above the status strip, takes half its width and is right-aligned
        ' with an 8 pixel margin: for Left 0 and Width 800, Label7 gets Width 400 and Left 392.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub


    Public Sub Blnu2_Headers()

        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass & " " & Face

        ' Columns 13 and 14 hold the two weights this tab reports.
        TempString = System.Math.Round(Val(ActiveDba(1, MainSize, 13)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Paddle Blank Weight = " & TempString & WeightSign

        TempString = System.Math.Round(Val(ActiveDba(1, MainSize, 14)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "Paddle Spacer Weight = " & TempString & WeightSign

        ' The suffix is written back into the loaded row, so anything reading column 10 afterwards
        ' sees the appended text.
        ActiveDba(1, MainSize, 10) = ActiveDba(1, MainSize, 10) & Inchsign & " Indicator Hole"

        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub


    Public Sub Blnu3_Headers()

        ' Face is left out of the title because the Blnu3 data has no face variant.
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass

        TempString = System.Math.Round(Val(ActiveDba(1, MainSize, 11)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Weight = " & TempString & WeightSign

        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
End Module
