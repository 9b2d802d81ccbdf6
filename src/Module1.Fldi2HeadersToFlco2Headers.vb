' Fills the header and footer labels of frmCyvibex from one row of ActiveDba, chosen by MainSize,
' for two families of flange tables. The four Fldi routines share one layout and differ only in
' which columns they read: flange weight from 36 to 39, bolting weight from 46 to 49 and stud
' length from 41 to 44. The two Flco routines are identical, read columns 4, 13 to 15 and 17, and
' give an ASME class instead of PN. Each routine formats values with the shared WeightFactor,
' DimFactor and unit signs, so those must be set before any routine runs.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System
Imports System.Math
Imports System.Drawing.Printing
Imports System.Data.OleDb

Partial Module Module1

    Public Sub Fldi2_Headers()

        ' The caption is the size from column ListCol plus the units sign, title and DIN pressure
        ' class; the Flco routines use ASMEClass instead.
        frmCyvibex.Label1.Text = (ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " PN " & DinClass)


        ' Val yields 0 for a blank or non-numeric cell, so a missing weight shows as 0 rather than
        ' raising an error. Math.Round to two places uses banker's rounding, so 2.345 becomes
        ' 2.34.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 36)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign

        TempString = Math.Round(Val(ActiveDba(1, MainSize, 46)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign

        ' These Fldi routines overwrite columns 60 and 61 of the active row with fixed text on
        ' every call, changing the table data as well as the display.
        ActiveDba(1, MainSize, 60) = "Holes"
        ActiveDba(1, MainSize, 61) = "Dia"

        ' Sets the label just above the status strip with an 8 pixel gap, so it follows the strip
        ' if the form is resized before this call.
        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8

        ' Converts the length and keeps two decimals by scaling: 115 with a DimFactor of 25.4
        ' gives 4.5276, times 100 gives 452.76, which rounds to 453, and dividing by 100 gives
        ' 4.53.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 41)) / DimFactor * 100) / 100
        ' Keep this call between the rounding above and the label text below, because its effect
        ' is only picked up if it runs before TempString and Inchsign are concatenated.
        FormatDim()
        frmCyvibex.Label6.Text = "StudBolt Size : M" & ActiveDba(1, MainSize, 7) & " x " & TempString & Inchsign & " Long"

        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label4.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        ' Width / 2 is a Double, and Option Strict Off lets it convert implicitly to the integer
        ' width.
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        ' Right-aligns the label inside the strip with an 8 pixel margin: a strip at left 0 and
        ' 800 wide gives a width of 400 and a left of 0 + 800 - 400 - 8 = 392.
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    Public Sub Fldi3_Headers()

        frmCyvibex.Label1.Text = (ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " PN " & DinClass)


        ' Same steps as Fldi2_Headers, with every data column moved up by one: 37, 47 and 42.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 37)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign

        TempString = Math.Round(Val(ActiveDba(1, MainSize, 47)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign

        ActiveDba(1, MainSize, 60) = "Holes"
        ActiveDba(1, MainSize, 61) = "Dia"

        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8

        TempString = Math.Round(Val(ActiveDba(1, MainSize, 42)) / DimFactor * 100) / 100
        FormatDim()
        frmCyvibex.Label6.Text = "StudBolt Size : M" & ActiveDba(1, MainSize, 7) & " x " & TempString & Inchsign & " Long"

        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label4.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8


    End Sub

    Public Sub Fldi4_Headers()

        frmCyvibex.Label1.Text = (ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " PN " & DinClass)


        ' Weight, bolting and length columns here are 38, 48 and 43.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 38)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign

        TempString = Math.Round(Val(ActiveDba(1, MainSize, 48)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign

        ActiveDba(1, MainSize, 60) = "Holes"
        ActiveDba(1, MainSize, 61) = "Dia"

        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8

        TempString = Math.Round(Val(ActiveDba(1, MainSize, 43)) / DimFactor * 100) / 100
        FormatDim()
        frmCyvibex.Label6.Text = "StudBolt Size : M" & ActiveDba(1, MainSize, 7) & " x " & TempString & Inchsign & " Long"

        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label4.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8


    End Sub

    Public Sub Fldi5_Headers()

        frmCyvibex.Label1.Text = (ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " PN " & DinClass)


        ' Weight, bolting and length columns here are 39, 49 and 44.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 39)) * WeightFactor, 2)
        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign

        TempString = Math.Round(Val(ActiveDba(1, MainSize, 49)) * WeightFactor, 2)
        frmCyvibex.Label3.Text = "S/Bolts and Nuts =  " & TempString & " " & WeightSign

        ActiveDba(1, MainSize, 60) = "Holes"
        ActiveDba(1, MainSize, 61) = "Dia"

        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8

        TempString = Math.Round(Val(ActiveDba(1, MainSize, 44)) / DimFactor * 100) / 100
        FormatDim()
        frmCyvibex.Label6.Text = "StudBolt Size : M" & ActiveDba(1, MainSize, 7) & " x " & TempString & Inchsign & " Long"

        frmCyvibex.Label5.Text = ""
        frmCyvibex.Label4.Text = ""

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8


    End Sub
    Public Sub Flco1_Headers()

        frmCyvibex.Label1.Text = (ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass)

        ' The Flco tables store one weight in column 4, and the Label3 text below states what that
        ' weight covers.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 4)) * WeightFactor, 2)

        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = "Weight is for a pair of flanges with bolting and joints."
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""


        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8

        TempString = Math.Round(Val(ActiveDba(1, MainSize, 15)) / DimFactor * 100) / 100
        FormatDim()
        ' The line shows column 13 as the quantity, column 14 as a UNC size followed by an inch
        ' mark from Chr(34), column 17 as the metric size and the converted length from column 15.
        frmCyvibex.Label6.Text = "StudBolts :  Qty " & ActiveDba(1, MainSize, 13) & " - " & ActiveDba(1, MainSize, 14) & Chr(34) & " UNC " & " (or M" & ActiveDba(1, MainSize, 17) & ")  x " & TempString & Inchsign & " Long"

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub
    Public Sub Flco2_Headers()

        frmCyvibex.Label1.Text = (ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & ASMEClass)

        TempString = Math.Round(Val(ActiveDba(1, MainSize, 4)) * WeightFactor, 2)

        frmCyvibex.Label2.Text = "Flange Wt =  " & TempString & " " & WeightSign
        frmCyvibex.Label3.Text = "Weight is for a pair of flanges with bolting and joints."
        frmCyvibex.Label4.Text = ""
        frmCyvibex.Label5.Text = ""


        frmCyvibex.Label6.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label6.Height - 8

        ' Same rounding as in Flco1_Headers: the length is divided by DimFactor and kept to two
        ' decimals.
        TempString = Math.Round(Val(ActiveDba(1, MainSize, 15)) / DimFactor * 100) / 100
        FormatDim()
        frmCyvibex.Label6.Text = "StudBolts :  Qty " & ActiveDba(1, MainSize, 13) & " - " & ActiveDba(1, MainSize, 14) & Chr(34) & " UNC " & " (or M" & ActiveDba(1, MainSize, 17) & ")  x " & TempString & Inchsign & " Long"

        frmCyvibex.Label7.Text = ActivitySpecLong
        frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
        frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
        ' Gives Label7 the same right-aligned half-width placement as in the other routines, so
        ' the spec text does not overlap Label6 on the left.
        frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8

    End Sub

End Module
