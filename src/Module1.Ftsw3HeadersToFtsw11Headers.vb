Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32

Partial Module Module1
	
	''' <summary>
	''' Shows the header for the fitting at row MainSize of the active table (first index 1). Label1
	''' joins the size from column ListCol with ListUnitsSign, " NB ", Title and Rating, Label2
	''' shows the scaled weight, and Label7 shows ActivitySpecLong at the lower right. The weight
	''' text is left in the shared TempString, so each call replaces what an earlier one stored. The
	''' table is only read here.
	''' </summary>
	Public Sub Ftsw3_Headers()
		frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
		'*******************************************************************************
		'   Weight
		
		TempString = CStr(System.Math.Round(Val(ActiveDba(1, MainSize, 13)) * WeightFactor, 2))
		' Val reads only the leading number and gives 0 for blank or non-numeric text, so a
		' missing weight shows 0 instead of failing. A stored 12.5 with WeightFactor 2 shows "25",
		' and the result is rounded to two decimals.
		frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
		'*******************************************************************************
		frmCyvibex.Label3.Text = ""
		' Labels 3 to 6 are blanked so text from a previously shown fitting does not remain.
		frmCyvibex.Label4.Text = ""
		frmCyvibex.Label5.Text = ""
		frmCyvibex.Label6.Text = ""
		' Label7 is placed again on every call from the strip's current position, so it follows
		' the status strip if the form has been resized since the last header was shown.
		frmCyvibex.Label7.Text = ActivitySpecLong
		' The note sits 8 pixels above the status strip. Width must be set before Left because
		' Left uses the new width. For a strip at Left 0 that is 800 wide, the label is 400 wide
		' at Left 392.
		frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
		' An odd strip width gives a half such as 400.5, and conversion to Integer rounds it to
		' the even value, 400.
		frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
		frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
	End Sub
	
	''' <summary>
	''' Gives the same header as Ftsw3_Headers: size from ListCol, weight from column 13 and
	''' ActivitySpecLong as the note. A change meant for every fitting of this layout has to be made
	''' in each copy.
	''' </summary>
	Public Sub Ftsw4_Headers()
		frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
		'*******************************************************************************
		'   Weight
		
		TempString = CStr(System.Math.Round(Val(ActiveDba(1, MainSize, 13)) * WeightFactor, 2))
		frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
		'*******************************************************************************
		frmCyvibex.Label3.Text = ""
		frmCyvibex.Label4.Text = ""
		frmCyvibex.Label5.Text = ""
		frmCyvibex.Label6.Text = ""
		frmCyvibex.Label7.Text = ActivitySpecLong
		frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
		frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
		frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
	End Sub
	
	''' <summary>
	''' Same reads and layout as Ftsw3_Headers, with the weight again taken from column 13.
	''' </summary>
	Public Sub Ftsw5_Headers()
		frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
		'*******************************************************************************
		'   Weight
		
		TempString = CStr(System.Math.Round(Val(ActiveDba(1, MainSize, 13)) * WeightFactor, 2))
		frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
		'*******************************************************************************
		frmCyvibex.Label3.Text = ""
		frmCyvibex.Label4.Text = ""
		frmCyvibex.Label5.Text = ""
		frmCyvibex.Label6.Text = ""
		frmCyvibex.Label7.Text = ActivitySpecLong
		frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
		frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
		frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
	End Sub
	
	''' <summary>
	''' Same reads and layout as Ftsw3_Headers, with the weight from column 13.
	''' </summary>
	Public Sub Ftsw6_Headers()
		frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
		'*******************************************************************************
		'   Weight
		
		TempString = CStr(System.Math.Round(Val(ActiveDba(1, MainSize, 13)) * WeightFactor, 2))
		frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
		
		'*******************************************************************************
		frmCyvibex.Label3.Text = ""
		frmCyvibex.Label4.Text = ""
		frmCyvibex.Label5.Text = ""
		frmCyvibex.Label6.Text = ""
		frmCyvibex.Label7.Text = ActivitySpecLong
		frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
		frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
		frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
	End Sub
	
	''' <summary>
	''' Same reads and layout as Ftsw3_Headers, with the weight from column 13.
	''' </summary>
	Public Sub Ftsw7_Headers()
		frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
		'*******************************************************************************
		'   Weight
		
		TempString = CStr(System.Math.Round(Val(ActiveDba(1, MainSize, 13)) * WeightFactor, 2))
		frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
		'*******************************************************************************
		frmCyvibex.Label3.Text = ""
		frmCyvibex.Label4.Text = ""
		frmCyvibex.Label5.Text = ""
		frmCyvibex.Label6.Text = ""
		frmCyvibex.Label7.Text = ActivitySpecLong
		frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
		frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
		frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
	End Sub
	
	''' <summary>
	''' Header for a fitting with two sizes, the main one and a reduced one. Unlike the single-size
	''' headers, it also writes three values into the active table, so a call changes the shared
	''' table and not just the form.
	''' </summary>
	Public Sub Ftsw8_Headers()
		' The reduced size comes from the SmallSize row, so both MainSize and SmallSize must be
		' rows of the active table.
		frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & ActiveDba(1, SmallSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
		'*******************************************************************************
		'   Weight
		
		TempString = CStr(System.Math.Round(Val(ActiveDba(1, MainSize, 19)) * WeightFactor, 2))
		' This fitting keeps its weight in column 19, not 13.
		frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
		'*******************************************************************************
		ActiveDba(1, MainSize, 10) = ActiveDba(1, 4, SmallSize + 8)
		' Together with the lines around it, values lying down rows 4, 5 and 6 in column SmallSize
		' + 8 are laid across columns 10, 11 and 12 of the main-size row; with SmallSize 3 the
		' source is column 11. The copy stays in the table and is redone on each call, so the last
		' chosen reduced size decides what those columns hold. The header and weight were read
		' first, so they show what was stored before the copy.
		ActiveDba(1, MainSize, 11) = ActiveDba(1, 5, SmallSize + 8)
		ActiveDba(1, MainSize, 12) = ActiveDba(1, 6, SmallSize + 8)
		'*******************************************************************************
		frmCyvibex.Label3.Text = ""
		frmCyvibex.Label4.Text = ""
		frmCyvibex.Label5.Text = ""
		frmCyvibex.Label6.Text = ""
		' A fixed note replaces ActivitySpecLong for this fitting.
		frmCyvibex.Label7.Text = "ASME Unadopted"
		frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
		frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
		frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
	End Sub
	
	''' <summary>
	''' Single-size header like Ftsw3_Headers, but with its own weight column and the fixed note;
	''' nothing in the table is written.
	''' </summary>
	Public Sub Ftsw9_Headers()
		frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " NB " & Title & " " & Rating
		'*******************************************************************************
		'   Weight
		
		TempString = CStr(System.Math.Round(Val(ActiveDba(1, MainSize, 7)) * WeightFactor, 2))
		' This fitting keeps its weight in column 7.
		frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
		'*******************************************************************************
		frmCyvibex.Label3.Text = ""
		frmCyvibex.Label4.Text = ""
		frmCyvibex.Label5.Text = ""
		frmCyvibex.Label6.Text = ""
		frmCyvibex.Label7.Text = "ASME Unadopted"
		frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
		frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
		frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
	End Sub
	
	''' <summary>
	''' Header for a two-size fitting. The reduced-size label goes into the shared variable A and is
	''' shown after " x " in Label1. Three reduced-size values are then copied into columns 7 to 9
	''' of the main-size row, changing the shared table.
	''' </summary>
	Public Sub Ftsw10_Headers()
		' Row 2 gives the reduced-size label from the same column, SmallSize + 4, that the first
		' dimension is copied from below.
		A = ActiveDba(1, 2, SmallSize + 4)
		
		' Sizes stored as whole+fraction text are shown as decimals, so "1+1/2" becomes "1.5". Any
		' other text is shown unchanged.
		If A = "0+1/8" Then A = "0.125"
		' Each test runs in turn, but a replaced value such as "0.25" matches none of the later
		' strings, so at most one replacement applies.
		If A = "0+1/4" Then A = "0.25"
		If A = "0+3/8" Then A = "0.375"
		If A = "0+1/2" Then A = "0.5"
		If A = "0+3/4" Then A = "0.75"
		If A = "1+1/2" Then A = "1.5"
		If A = "2+1/2" Then A = "2.5"
		
		' Both sizes carry ListUnitsSign, giving text of the form main-size units x reduced-size
		' units NB Title Rating.
		frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & A & ListUnitsSign & " NB " & Title & " " & Rating
		'*******************************************************************************
		'   Weight
		
		TempString = CStr(System.Math.Round(Val(ActiveDba(1, MainSize, 4)) * WeightFactor, 2))
		' The weight for this fitting comes from column 4 of the main-size row, read before
		' columns 7 to 9 are overwritten below.
		frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
		'*******************************************************************************
		ActiveDba(1, MainSize, 7) = ActiveDba(1, MainSize, SmallSize + 4)
		' With the line above and below, source columns SmallSize + 4, + 12 and + 20, eight apart,
		' land in columns 7, 8 and 9. With SmallSize 2 the sources are columns 6, 14 and 22.
		' Column SmallSize + 4 is the same column whose row-2 entry supplied A.
		ActiveDba(1, MainSize, 8) = ActiveDba(1, MainSize, SmallSize + 12)
		ActiveDba(1, MainSize, 9) = ActiveDba(1, MainSize, SmallSize + 20)
		'*******************************************************************************
		frmCyvibex.Label3.Text = ""
		frmCyvibex.Label4.Text = ""
		frmCyvibex.Label5.Text = ""
		frmCyvibex.Label6.Text = ""
		frmCyvibex.Label7.Text = "ASME Unadopted"
		frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
		frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
		frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
	End Sub
	
	''' <summary>
	''' Works as Ftsw10_Headers with different columns: the weight comes from column 6, and two
	''' reduced-size values are copied into columns 15 and 16 of the main-size row.
	''' </summary>
	Public Sub Ftsw11_Headers()
		A = ActiveDba(1, 2, SmallSize + 4)
		
		If A = "0+1/8" Then A = "0.125"
		If A = "0+1/4" Then A = "0.25"
		If A = "0+3/8" Then A = "0.375"
		If A = "0+1/2" Then A = "0.5"
		If A = "0+3/4" Then A = "0.75"
		' Unlike Ftsw10_Headers there is no test for "2+1/2", so that text would be shown as
		' written.
		If A = "1+1/2" Then A = "1.5"
		
		frmCyvibex.Label1.Text = ActiveDba(1, MainSize, ListCol) & ListUnitsSign & " x " & A & ListUnitsSign & " NB " & Title & " " & Rating
		'*******************************************************************************
		'   Weight
		
		TempString = CStr(System.Math.Round(Val(ActiveDba(1, MainSize, 6)) * WeightFactor, 2))
		frmCyvibex.Label2.Text = "Weight =  " & TempString & " " & WeightSign
		'*******************************************************************************
		ActiveDba(1, MainSize, 15) = ActiveDba(1, MainSize, SmallSize + 4)
		' With the line above, columns SmallSize + 4 and SmallSize + 14, ten apart, are copied
		' into columns 15 and 16. With SmallSize 3 the sources are columns 7 and 17.
		ActiveDba(1, MainSize, 16) = ActiveDba(1, MainSize, SmallSize + 14)
		'*******************************************************************************
		frmCyvibex.Label3.Text = ""
		frmCyvibex.Label4.Text = ""
		frmCyvibex.Label5.Text = ""
		frmCyvibex.Label6.Text = ""
		frmCyvibex.Label7.Text = "ASME Unadopted"
		frmCyvibex.Label7.Top = frmCyvibex.StatusStrip1.Top - frmCyvibex.Label7.Height - 8
		frmCyvibex.Label7.Width = frmCyvibex.StatusStrip1.Width / 2
		frmCyvibex.Label7.Left = frmCyvibex.StatusStrip1.Left + frmCyvibex.StatusStrip1.Width - frmCyvibex.Label7.Width - 8
	End Sub
End Module
