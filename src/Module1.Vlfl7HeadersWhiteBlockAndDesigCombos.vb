' Fills the header labels of frmCyvibex from row 1 of ActiveDba at MainSize for two valve layouts,
' paints a white canvas into the shared bitmap b1 and shows it on the form, blanks the same
' labels, and fills the maintenance combo. Both header subs reuse the module-level TempString:
' first for the weight text, then for the bolt length, which is set before FormatDim and
' ImperialiseWereNecessary and read after them. That assignment, those two calls and the Inchsign
' append must stay in that order. Label6 is placed before Label5 because Label5 is stacked from
' Label6's Top.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D

Partial Module Module1

    Public Sub Vlfl7Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        ' Val gives 0 for non-numeric text, so a blank column 16 shows a weight of 0; for example
        ' 10 times a WeightFactor of 2.2046 gives 22.046, shown as 22.05.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 16)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Valve Weight = " & TempString & WeightSign 'Add valve weight LS12

        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        TempString = ActiveDba(1, MainSize, 18)
        FormatDim() '     Format Column t/a Dimension/s
        ImperialiseWereNecessary()
        TempString = TempString & Inchsign

        ' Puts Label6 8 pixels above the status strip; with a strip Top of 600 and a label Height
        ' of 20, Top is 572.
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "Stud Bolts: " & ActiveDba(1, MainSize, 11) & "qty x " & ActiveDba(1, MainSize, 17) & "  (or " & ActiveDba(1, MainSize, 12) & Inchsign & " UNC)  x " & TempString & " Long" 'Add long = TempString 04/05/2006 ca code 3
        ' Depends on Label6.Top from above; with a Height of 20, Label5 sits at 544, 8 pixels
        ' above Label6.
        frmCyvibex.Label5.Top = frmCyvibex.Label6.Top - frmCyvibex.Label5.Height - 8
        frmCyvibex.Label5.Text = "Steel Offset Seat Style" 'Added 02/05/2006 

        frmCyvibex.Label7.Text = ActivitySpecLong

        ' Label7 shares Label6's row and is moved into the right half of the strip, 8 pixels in
        ' from its right edge, so the two texts sit side by side.
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2 'Position sp code 2 04/05/2006 
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub

    ''' <summary>
    ''' Same layout as Vlfl7Headers, but the bolt line says Machine Bolts and Label5 is not blanked
    ''' before it is set.
    ''' </summary>
    Public Sub Vlfl8Headers()
        frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 16)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Valve Weight = " & TempString & WeightSign 'Add valve weight LS12

        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        TempString = ActiveDba(1, MainSize, 18)
        FormatDim() '     Format Column t/a Dimension/s
        ImperialiseWereNecessary()
        TempString = TempString & Inchsign
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8
        frmCyvibex.Label6.Text = "Machine Bolts: " & ActiveDba(1, MainSize, 11) & "qty x " & ActiveDba(1, MainSize, 17) & "  (or " & ActiveDba(1, MainSize, 12) & Inchsign & " UNC)  x " & TempString & " Long" 'Add long = TempString 04/05/2006 ca code 3
        frmCyvibex.Label5.Top = frmCyvibex.Label6.Top - frmCyvibex.Label5.Height - 8
        frmCyvibex.Label5.Text = "Steel Offset Seat Style" 'Added 02/05/2006 

        frmCyvibex.Label7.Text = ActivitySpecLong

        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2 'Position sp code 2 04/05/2006 
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub


    Public Sub WhiteBlock() '18/12/2008 Make white canvas for BS1123 when drawing a label project
        Dim whitebrush As SolidBrush
        Dim Font14Bold As System.Drawing.Font
        Dim Font26Bold As System.Drawing.Font
        Dim LongBrush As SolidBrush
        Dim leftFormat As StringFormat
        Dim rightFormat As StringFormat
        Dim g As Graphics

        Dim p As New Pen(System.Drawing.Color.Red)
        ' A form Graphics is used only so that the new bitmap takes the form's resolution; it is
        ' disposed once b1 exists.
        g = frmCyvibex.CreateGraphics()
        ' The old b1 is disposed before being replaced, so only one canvas bitmap is held at a
        ' time.
        If b1 IsNot Nothing Then b1.Dispose()
        b1 = New System.Drawing.Bitmap(frmCyvibex.Width, frmCyvibex.Height, g)
        g.Dispose()
        g = Graphics.FromImage(b1)

        Font14Bold = New System.Drawing.Font("Verdana", 16, System.Drawing.FontStyle.Bold)
        Font26Bold = New System.Drawing.Font("Verdana", 28, System.Drawing.FontStyle.Bold)
        LongBrush = New System.Drawing.SolidBrush(Color.FromArgb(0, 0, 68))
        leftFormat = New StringFormat(StringFormatFlags.NoClip)
        rightFormat = New StringFormat(StringFormatFlags.NoClip)
        whitebrush = New SolidBrush(System.Drawing.Color.White)

        GoldenRatio = 0.6466
        g.RotateTransform(0)

        FormWidth1 = frmCyvibex.Width
        FormHeight1 = frmCyvibex.Height
        frmRatio = FormHeight1 / FormWidth1

        ' Factor follows the limiting side; for a 1334 by 690 form the ratio is about 0.517, so
        ' Factor is 690 / 690 = 1. At a ratio of exactly 0.6466 neither branch runs and Factor
        ' keeps its previous value.
        If frmRatio > GoldenRatio Then
            Factor = frmCyvibex.Width / 1067
        End If

        If frmRatio < GoldenRatio Then
            Factor = frmCyvibex.Height / 690
        End If

        ScaleFactor = 0.6 * Factor

        FormWidth1 = frmCyvibex.Width
        FormHeight1 = frmCyvibex.Height
        frmRatio = FormHeight1 / FormWidth1

        ' With Factor 1 on that form the origin moves to 667 - 533 = 134 across and 10 + 345 - 250
        ' = 105 down, before scaling by 0.6.
        g.TranslateTransform(FormWidth1 / 2 - 533 * Factor, 10 + (FormHeight1 / 2 - 250 * Factor))

        g.ScaleTransform(ScaleFactor, ScaleFactor)

        leftFormat.LineAlignment = StringAlignment.Near
        leftFormat.Alignment = StringAlignment.Center
        rightFormat.LineAlignment = StringAlignment.Far
        rightFormat.Alignment = StringAlignment.Far
        ' The fill is in the translated and scaled space, so its corner at -200, -200 lands at 134
        ' - 120 = 14 and 105 - 120 = -15 in bitmap pixels for that form.
        g.FillRectangle(whitebrush, -200, -200, frmCyvibex.Width * 3, frmCyvibex.Height * 3)

        p.Dispose()
        whitebrush.Dispose()
        LongBrush.Dispose()
        Font14Bold.Dispose()
        Font26Bold.Dispose()
        leftFormat.Dispose()
        rightFormat.Dispose()
        g.Dispose()
        ' The finished bitmap is copied to the form through a short-lived Graphics that the Using
        ' block disposes.
        Using gForm As Graphics = frmCyvibex.CreateGraphics()
            gForm.DrawImage(b1, 0, 0)
        End Using

    End Sub

    Public Sub ClearHeaderText()
        frmCyvibex.Label1.Text = ""
        frmCyvibex.Label2.Text = ""
        frmCyvibex.Label3.Text = ""
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label6.Text = ""
        frmCyvibex.Label7.Text = ""
    End Sub

    ''' <summary>
    ''' Items are cleared first, so repeat calls do not duplicate entries; BeginUpdate and EndUpdate
    ''' batch the ten adds into one redraw.
    ''' </summary>
    Sub DesigCombos() '20/10/2008 populate functions combo in maint mode

        frmCyvibex.ToolStripComboBox6.Items.Clear()

        frmCyvibex.ToolStripComboBox6.BeginUpdate()
        frmCyvibex.ToolStripComboBox6.Items.Add("Load Dxf")
        frmCyvibex.ToolStripComboBox6.Items.Add("View Database 1")
        frmCyvibex.ToolStripComboBox6.Items.Add("View Database 2")
        frmCyvibex.ToolStripComboBox6.Items.Add("Check Current Tab")
        frmCyvibex.ToolStripComboBox6.Items.Add("Initialize for distribution")
        frmCyvibex.ToolStripComboBox6.Items.Add("Save Default Tabs")
        frmCyvibex.ToolStripComboBox6.Items.Add("Copy to V11")
        frmCyvibex.ToolStripComboBox6.Items.Add("CsvToB4A")
        frmCyvibex.ToolStripComboBox6.Items.Add("DxfToB4A")
        frmCyvibex.ToolStripComboBox6.Items.Add("UploadUserFilePerl")
        frmCyvibex.ToolStripComboBox6.EndUpdate()

        ' Set after the items are added; the combo shows Maint even though it is not one of its
        ' items.
        frmCyvibex.ToolStripComboBox6.Text = "Maint"

    End Sub

End Module
