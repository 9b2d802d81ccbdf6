' Reads line entities out of the parsed drawing-file text held in lineVar2 into the lineMem table,
' then renders that table onto an off-screen bitmap shown on frmCyvibex. Drawlines1 must run
' before DoDrawing: it clears lineMem, fills rows 1 to lc-1 and leaves lc one past the last row,
' which DoDrawing loops up to. DoDrawing makes two passes over the rows. Rows with colour codes 1,
' 99 and 6 become white-boxed text labels built through ActiveDba, and the other rows are drawn as
' lines. Module-level fields such as lc, Factor, ScaleFactor and xxp carry state between these
' calls.
Partial Module Module1

    Public DesignPressure As Object
    Public TextLen As Object
    Public ScaleFactor As Object
    Public Factor As Object
    Public FormWidth1 As Object
    Public FormHeight1 As Object
    Public frmRatio As Object
    Public GoldenRatio As Object
    Public xxp As Object
    Public lc As Object
    Public sc As Object

    Public Sub Drawlines1()
        'drawing code
        For row = 1 To 1000
            For b = 1 To 10
                ' Every row and column is blanked first, so rows left over from an earlier, longer
                ' drawing cannot be drawn again.
                lineMem(row, b) = ""
            Next
        Next

        'Loop to place lines in Array
        lc = 1
        ' sc is the number of filled lineVar2 entries. Each entity is read at fixed offsets from
        ' its "AcDbEntity" marker: +2 is a value, +4 the linetype, +6 the colour, +8 the subclass,
        ' +10/+12 the start point and +16/+18 the end point.
        For lvp = 1 To sc
            If Trim(lineVar2(lvp)) = "AcDbEntity" Then
                If Trim(lineVar2(lvp)) = "AcDbEntity" And Trim(lineVar2(lvp + 8)) = "AcDbLine" Then
                    ' A linetype or colour that matches none of these tests keeps the value left
                    ' by the previous entity, because neither linetype(1) nor colr is reset per
                    ' entity.
                    If lineVar2(lvp + 4) = "Continuous" Then linetype(1) = 0
                    If lineVar2(lvp + 4) = "ACAD_ISO04W100" Then linetype(1) = 3
                    If lineVar2(lvp + 4) = "DASHED" Then linetype(1) = 2

                    If Trim(lineVar2(lvp + 6)) = "131" Then colr = 3
                    If Trim(lineVar2(lvp + 6)) = "30" Then colr = 30
                    If Trim(lineVar2(lvp + 6)) = "10" Then colr = 12
                    If Trim(lineVar2(lvp + 6)) = "1" Then colr = 4
                    If Trim(lineVar2(lvp + 6)) = "2" Then colr = 6
                    If Trim(lineVar2(lvp + 6)) = "3" Then colr = 0
                    If Trim(lineVar2(lvp + 6)) = "4" Then colr = 7
                    If Trim(lineVar2(lvp + 6)) = "5" Then colr = 1
                    If Trim(lineVar2(lvp + 6)) = "6" Then colr = 99
                    If Trim(lineVar2(lvp + 6)) = "7" Then colr = 9
                    lineMem(lc, 1) = linetype(1)
                    ' Coordinates are rounded to three decimals, for example 12.34567 becomes
                    ' 12345.67, then 12346, then 12.346.
                    lineMem(lc, 2) = Math.Round(Val(lineVar2(lvp + 10)) * 1000) / 1000
                    lineMem(lc, 3) = Math.Round(Val(lineVar2(lvp + 12)) * 1000) / 1000
                    lineMem(lc, 4) = Math.Round(Val(lineVar2(lvp + 16)) * 1000) / 1000
                    lineMem(lc, 5) = Math.Round(Val(lineVar2(lvp + 18)) * 1000) / 1000
                    lineMem(lc, 6) = colr
                    ' Column 7 keeps the numeric value found two entries after the marker. The
                    ' earlier columns hold linetype, start X/Y, end X/Y and colour code.
                    lineMem(lc, 7) = Val(lineVar2(lvp + 2))
                    lc = lc + 1
                End If
            End If
        Next lvp
    End Sub


    Public Sub DoDrawing()

        Dim pen1 As New System.Drawing.Pen(Color.White)
        ' To do your drawing you need a Graphics object
        Dim g As Graphics = frmCyvibex.CreateGraphics

        ' b1 outlives this call and holds the finished picture, so the previous bitmap is released
        ' before a new one is made at the current form size.
        If b1 IsNot Nothing Then b1.Dispose()
        b1 = New Bitmap(frmCyvibex.Width, frmCyvibex.Height, g)

        ' The form's Graphics is only needed to create the bitmap; all drawing from here on goes
        ' into b1.
        g.Dispose()
        g = Graphics.FromImage(b1)


        Dim font1 As New Font("Verdana", 16, FontStyle.Bold)
        Dim font2 As New Font("Verdana", 28, FontStyle.Bold)

        ' and a brush
        Dim brush1 As New SolidBrush(System.Drawing.Color.FromArgb(6, 33, 52))

        ' and you format, if it's important
        Dim sf As New StringFormat(StringFormatFlags.NoClip)

        Dim sf2 As New StringFormat(StringFormatFlags.NoClip)

        Dim brushB As New SolidBrush(Color.White)

        Dim pen5 As Pen = New Pen(Color.FromArgb(255, 255, 0, 0), 0.0)

        GoldenRatio = 0.6466
        g.RotateTransform(0.0)

        FormWidth1 = frmCyvibex.Width
        FormHeight1 = frmCyvibex.Height
        frmRatio = FormHeight1 / FormWidth1

        ' Factor is chosen from whichever form dimension limits the layout. For a 1067 x 800 form
        ' the ratio is 0.75, so Factor = 1 and ScaleFactor = 0.6. If the ratio equals GoldenRatio
        ' exactly, neither branch runs and Factor keeps its previous value.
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


        ' The origin is shifted so the scaled drawing sits about the form centre. With Factor 1
        ' and a width of 1067, the X offset is 533.5 - 533 = 0.5.
        g.TranslateTransform((FormWidth1 / 2) - (533 * Factor), (10 + ((FormHeight1 / 2) - (250 * Factor))))

        g.ScaleTransform(ScaleFactor, ScaleFactor)

        'draw


        sf.LineAlignment = StringAlignment.Near
        sf.Alignment = StringAlignment.Center

        sf2.LineAlignment = StringAlignment.Far
        sf2.Alignment = StringAlignment.Far

        'New line drawing program

        For lc0 = 1 To lc

            colr = Val(lineMem(lc0, 6))

            X11 = Val(lineMem(lc0, 2))
            Y11 = Val(lineMem(lc0, 3))
            X22 = Val(lineMem(lc0, 4))
            Y22 = Val(lineMem(lc0, 5))

            ' Y - 2Y is -Y, so the file's upward Y axis is flipped and then shifted by DrawDatum.
            ' For example, Y = 40 with DrawDatum = 500 gives 460.
            Y11 = Y11 - Y11 * 2 + DrawDatum
            Y22 = Y22 - Y22 * 2 + DrawDatum

            ' Label rows draw no line. ActiveDba turns the absolute horizontal span into text.
            ' "SPA" and "N/A" are shown as returned, while other results are formatted and given
            ' the inch sign.
            If colr = 1 Then        'Red (Hot & Cold Dimentions)
                Using mypen3 As New System.Drawing.Pen(Color.Red)
                    xxp = X22 - X11
                    xxp = Math.Abs(xxp)
                    If xxp < 0 Then Exit Sub

                    TempString = ActiveDba(1, MainSize, xxp)

                    If TempString <> "SPA" AndAlso TempString <> "N/A" Then
                        FormatDim()
                        ImperialiseWereNecessary()
                        TempString = TempString & Inchsign
                    End If

                    ' A white box 100 wide, centred on X11, blanks the area behind the label. Some
                    ' tabs get a wider 120 box.
                    g.FillRectangle(brushB, X11 - 50, Y11 - 10, 100, 30)

                    If ActiveTab = "Span1" Or Mid(ActiveTab, 1, 4) = "Fxly" Then g.FillRectangle(brushB, X11 - 60, Y11 - 10, 120, 30)
                    g.DrawString(TempString, font1, brush1, X11, Y11 - 8, sf)
                End Using
            End If

            If colr = 99 Then '6=Magenta
                Using mypen99 As New System.Drawing.Pen(Color.Red)
                    xxp = X22 - X11
                    ' This label uses the signed span X22 - X11 rather than its absolute value,
                    ' and is requested with the first ActiveDba argument set to 2.
                    TempString = ActiveDba(2, MainSize, xxp) & Inchsign
                    FormatDim()

                    TempString = TempString & Inchsign

                    g.FillRectangle(brushB, X11 - 50, Y11 - 10, 100, 30)
                    g.DrawString(TempString, font1, brush1, X11, Y11 - 8, sf)
                End Using
            End If

            If colr = 6 Then
                Using mypen6 As New System.Drawing.Pen(Color.Red)
                    xxp = X22 - X11
                    A = Trim(ActiveDba(1, MainSize, xxp))
                    ' The box width follows the text length. A 5-character label gives TextLen 90,
                    ' so the box is 117 wide and starts 58.5 left of X11.
                    TextLen = Len(A)
                    TextLen = TextLen * 18
                    g.FillRectangle(brushB, CSng(X11 - (TextLen * 0.65)), Y11 - 10, CSng(TextLen * 1.3), 30)

                    'Diameter Symbol
                    If Mid(A, Len(A), 1) = "*" Then A = Trim(Mid(A, 1, Len(A) - 1) & Chr(176))

                    ' A span of exactly 100 uses the large font with sf2, so the text ends at the
                    ' point instead of being centred under it.
                    If xxp = 100 Then ' its a title block
                        g.DrawString(A, font2, brush1, X11, Y11 - 8, sf2)
                    Else
                        g.DrawString(A, font1, brush1, X11, Y11 - 8, sf)
                    End If
                End Using
            End If
        Next lc0

        'Now draw thin lines
        For lc0 = 1 To lc

            colr = Val(lineMem(lc0, 6))

            X11 = Val(lineMem(lc0, 2))
            Y11 = Val(lineMem(lc0, 3))
            X22 = Val(lineMem(lc0, 4))
            Y22 = Val(lineMem(lc0, 5))

            Y11 = Y11 - Y11 * 2 + DrawDatum
            Y22 = Y22 - Y22 * 2 + DrawDatum

            ' Every colour code except 1, 6, 7 and 99 is drawn as a dark navy line. The label rows
            ' were already handled in the first pass.
            If colr <> 7 And colr <> 1 And colr <> 6 And colr <> 7 And colr <> 99 Then
                Using mypen2 As New System.Drawing.Pen(Color.FromArgb(0, 0, 68))
                    g.DrawLine(mypen2, X11, Y11, X22, Y22)

                    ' AnyInt is the vertical scale per ASME class. Any other class keeps whatever
                    ' value AnyInt last held.
                    If ASMEClass = "150#" Then AnyInt = 1.5
                    If ASMEClass = "300#" Then AnyInt = 0.5
                    If ASMEClass = "600#" Then AnyInt = 0.3
                    If ASMEClass = "900#" Then AnyInt = 0.2
                    If ASMEClass = "1500#" Then AnyInt = 0.1


                    ' On the Ptem1 tab, two red lines mark the design point. One is horizontal at
                    ' DesignPressure from temperature 0 to DesTemp, and the other is vertical at
                    ' DesTemp from pressure 0 up to DesignPressure.
                    If ActiveTab = "Ptem1" Then
                        TempString = DesTemp
                        If TempSign = "C" Then
                            ' Celsius is converted to Fahrenheit first, for example 100 becomes
                            ' 212.
                            DesTemp = DesTemp * 1.8 + 32
                        Else
                            DesTemp = DesTemp

                        End If
                        X11 = 0
                        X22 = DesTemp
                        Y11 = DesignPressure
                        Y22 = DesignPressure

                        X11 = X11 * 1 + 400
                        X22 = X22 * 1 + 400

                        ' Plot Y = -225 - value * AnyInt + DrawDatum. For example, pressure 200 at
                        ' class 300# with DrawDatum 500 gives 175.
                        Y11 = -225 - Y11 * (AnyInt) + DrawDatum
                        Y22 = -225 - Y22 * (AnyInt) + DrawDatum


                        g.DrawLine(pen5, X11, Y11, X22, Y22)

                        X11 = DesTemp
                        X22 = DesTemp
                        Y11 = 0
                        Y22 = DesignPressure

                        X11 = X11 * 1 + 400
                        X22 = X22 * 1 + 400

                        Y11 = -225 - Y11 * (AnyInt) + DrawDatum
                        Y22 = -225 - Y22 * (AnyInt) + DrawDatum


                        g.DrawLine(pen5, X11, Y11, X22, Y22)

                        ' DesTemp is restored from the saved text, so the Fahrenheit conversion is
                        ' not applied again on the next row of this loop.
                        DesTemp = TempString

                    End If
                End Using

            End If
            ' Code 7 rows are drawn in light gray.
            If colr = 7 Then
                Using mypen7 As New System.Drawing.Pen(Color.FromArgb(192, 192, 192))
                    g.DrawLine(mypen7, X11, Y11, X22, Y22)
                End Using
            End If

        Next lc0


        pen1.Dispose()
        pen5.Dispose()
        font1.Dispose()
        font2.Dispose()
        brush1.Dispose()
        brushB.Dispose()
        sf.Dispose()
        sf2.Dispose()

        g.Dispose()

        ' Once drawing is finished, b1 is copied onto the form at its origin. The bitmap is kept
        ' in b1 rather than disposed here.
        Using gForm As Graphics = frmCyvibex.CreateGraphics
            gForm.DrawImage(b1, 0, 0)
        End Using


    End Sub


    Public Sub CheckTrialExpiered()
        ' The trial runs while CheckTrialPeriod counts 30 days or fewer since the install date.
        CheckTrialPeriod()
        If DaysInstalled > 30 Then
            MsgBox("The 30 day trial period has expired. Please register " & AppName & " to continue.")
        Else
            ' The main form is shown only while the trial has not run out. Otherwise the user sees
            ' just the message.
            frmCyvibex.Show()
        End If
    End Sub

End Module
