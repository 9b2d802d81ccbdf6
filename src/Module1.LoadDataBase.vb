' Four subs each load one CSV file from DataBase\<folder>\<name>.csv into one plane (1 to 4) of
' the shared ActiveDba array, store its row count in the matching LineQtyDbase variable, then
' rewrite mixed-number strings in that plane. Each load runs between GetSubTab and DropSubTab and
' uses the module-level c, FileLine, FileFields and ColCount, so two loads must not run at once.
' Plane 1 also drops trailing rows whose Sensor1 column is blank or "N/A", and turns "0+n/d"
' values into plain fractions unless ActiveTab starts with "Nuts". Planes 2 to 4 turn mixed
' numbers into decimal text.
Imports System.IO
Partial Module Module1

    ''' <summary>
    ''' Reads the file named by DataFolder1 and DataBaseName1 into plane 1. Rows are numbered from 1
    ''' and fields are stored in columns 1 to ColCount.
    ''' </summary>
    Sub LoadDataBase1()
        Call GetSubTab()
        ' Starting c at 1 makes the first line row 1, which is also the header row that supplies
        ' ColCount.
        c = 1
        ' The path is relative to the current working directory, so a missing file throws before
        ' any cell is written.
        Dim strm As StreamReader = New StreamReader("DataBase\" & DataFolder1 & "\" & DataBaseName1 & ".csv")
        Using (strm)
            Dim n

            ' Peek returns -1 only at end of stream, so every line is read, including blank ones.
            While strm.Peek() > -1
                FileLine = strm.ReadLine()
                ' The split ignores quotes, so field text must not itself contain a comma.
                FileFields = FileLine.Split(",")

                If c = 1 Then
                    ' The first cell of the first line sets how many fields are copied from every
                    ' line. Each line needs at least that many comma-separated fields, or indexing
                    ' FileFields throws.
                    ColCount = FileFields(0)
                End If

                For n = 0 To ColCount - 1
                    ' Moves the zero-based split index to a one-based column. For example, with
                    ' ColCount 5, fields 0 to 4 go to columns 1 to 5, and any later fields on the
                    ' line are dropped.
                    ActiveDba(1, c, (n + 1)) = FileFields((n))
                Next n
                c = c + 1
            End While
        End Using

        ' c ends one past the last row stored, so 10 lines leave c at 11 and a count of 10, header
        ' included.
        LineQtyDbase1 = (c - 1)

        Dim b
        ' Walks back from the last row to row MinMainSize+2 and stops at the first row with a
        ' non-blank Sensor1 cell, which becomes the new last row. "N/A" cells passed on the way
        ' are blanked. For example, with 50 rows where rows 48 to 50 are empty or "N/A", the count
        ' becomes 47. If no row in range has a value, or there are fewer rows than MinMainSize+2,
        ' the count stays as read. Rows past the new count are not erased.
        For b = lineqtydbase1 To (MinMainSize + 2) Step -1
            If ActiveDba(1, b, Sensor1) = "N/A" Then
                ActiveDba(1, b, Sensor1) = ""
            End If

            If ActiveDba(1, b, Sensor1) <> "" Then
                lineqtydbase1 = b
                Exit For
            End If
        Next b
        Call DropSubTab()

        Dim d
        ' Mid(ActiveTab, 1, 4) takes the first four characters, so any tab whose name starts with
        ' "Nuts" keeps its "0+" forms.
        If Mid(ActiveTab, 1, 4) <> "Nuts" Then
            For d = 1 To LineQtyDbase1
                Dim e
                ' Val turns the header's column count into a number. Only rows up to the trimmed
                ' count are converted.
                For e = 1 To Val(ColCount)
                    ' Each test sees the value left by the one before it, and no output matches a
                    ' later pattern, so at most one rewrite applies to a cell.
                    If ActiveDba(1, d, e) = "0+1/8" Then
                        ActiveDba(1, d, e) = "1/8"
                    End If
                    If ActiveDba(1, d, e) = "0+1/4" Then
                        ActiveDba(1, d, e) = "1/4"
                    End If
                    If ActiveDba(1, d, e) = "0+3/8" Then
                        ActiveDba(1, d, e) = "3/8"
                    End If
                    If ActiveDba(1, d, e) = "0+1/2" Then
                        ActiveDba(1, d, e) = "1/2"
                    End If
                    If ActiveDba(1, d, e) = "0+5/8" Then
                        ActiveDba(1, d, e) = "5/8"
                    End If
                    If ActiveDba(1, d, e) = "0+3/4" Then
                        ActiveDba(1, d, e) = "3/4"
                    End If
                    If ActiveDba(1, d, e) = "0+7/8" Then
                        ActiveDba(1, d, e) = "7/8"
                    End If
                    If ActiveDba(1, d, e) = "1+1/4" Then
                    End If
                    If ActiveDba(1, d, e) = "1+1/2" Then
                    End If
                    If ActiveDba(1, d, e) = "2+1/2" Then
                    End If
                    If ActiveDba(1, d, e) = "3+1/2" Then
                    End If
                Next e
            Next d
        End If

    End Sub
    ''' <summary>
    ''' Loads plane 2 the same way, with no Sensor1 trimming, and converts mixed numbers to decimals
    ''' whatever the active tab.
    ''' </summary>
    Sub LoadDataBase2()
        Call GetSubTab()
        c = 1
        Dim strm As StreamReader = New StreamReader("DataBase\" & DataFolder2 & "\" & DataBaseName2 & ".csv")
        Using (strm)
            Dim n
            While strm.Peek() > -1
                FileLine = strm.ReadLine()
                FileFields = FileLine.Split(",")
                If c = 1 Then
                    ' ColCount is overwritten by this file's header, replacing the value from any
                    ' earlier load.
                    ColCount = FileFields(0)
                End If

                For n = 0 To ColCount - 1
                    ActiveDba(2, c, (n + 1)) = FileFields((n))
                    A = ActiveDba(2, c, (n + 1))
                Next n
                c = c + 1
            End While
        End Using
        ' The count includes the header row. No trailing rows are trimmed here.
        LineQtyDbase2 = (c - 1)
        Call DropSubTab()

        Dim d
        ' The conversion covers every row, including header row 1.
        For d = 1 To LineQtyDbase2
            Dim e
            For e = 1 To Val(ColCount)
                ' Writes the decimal value of "whole+num/den" as text. For example, "1+1/4" is 1 +
                ' 0.25, stored as "1.25". Only these nine exact strings change; any other text
                ' stays as read.
                If ActiveDba(2, d, e) = "0+1/8" Then
                    ActiveDba(2, d, e) = "0.125"
                End If
                If ActiveDba(2, d, e) = "0+1/4" Then
                    ActiveDba(2, d, e) = "0.25"
                End If
                If ActiveDba(2, d, e) = "0+3/8" Then
                    ActiveDba(2, d, e) = "0.375"
                End If
                If ActiveDba(2, d, e) = "0+1/2" Then
                    ActiveDba(2, d, e) = "0.5"
                End If
                If ActiveDba(2, d, e) = "0+3/4" Then
                    ActiveDba(2, d, e) = "0.75"
                End If
                If ActiveDba(2, d, e) = "1+1/4" Then
                    ActiveDba(2, d, e) = "1.25"
                End If
                If ActiveDba(2, d, e) = "1+1/2" Then
                    ActiveDba(2, d, e) = "1.5"
                End If
                If ActiveDba(2, d, e) = "2+1/2" Then
                    ActiveDba(2, d, e) = "2.5"
                End If
                If ActiveDba(2, d, e) = "3+1/2" Then
                    ActiveDba(2, d, e) = "3.5"
                End If
            Next e
        Next d

    End Sub
    ''' <summary>
    ''' Same load and decimal conversion as LoadDataBase2, for plane 3 from DataFolder3 and
    ''' DataBaseName3.
    ''' </summary>
    Sub LoadDataBase3()
        Call GetSubTab()
        c = 1
        Dim strm As StreamReader = New StreamReader("DataBase\" & DataFolder3 & "\" & DataBaseName3 & ".csv")
        Using (strm)
            Dim n
            While strm.Peek() > -1
                FileLine = strm.ReadLine()
                FileFields = FileLine.Split(",")
                If c = 1 Then
                    ColCount = FileFields(0)
                End If

                ' Rows shorter than the header's count make FileFields(n) throw partway through
                ' the file, leaving earlier rows loaded.
                For n = 0 To ColCount - 1
                    ActiveDba(3, c, (n + 1)) = FileFields((n))
                Next n
                c = c + 1
            End While
        End Using
        ' LineQtyDbase3 is set only after the whole file is read, so an exception while reading
        ' leaves its previous value.
        LineQtyDbase3 = (c - 1)
        Call DropSubTab()

        Dim d
        For d = 1 To LineQtyDbase3
            Dim e
            For e = 1 To Val(ColCount)
                If ActiveDba(3, d, e) = "0+1/8" Then
                    ActiveDba(3, d, e) = "0.125"
                End If
                If ActiveDba(3, d, e) = "0+1/4" Then
                    ActiveDba(3, d, e) = "0.25"
                End If
                If ActiveDba(3, d, e) = "0+3/8" Then
                    ActiveDba(3, d, e) = "0.375"
                End If
                If ActiveDba(3, d, e) = "0+1/2" Then
                    ActiveDba(3, d, e) = "0.5"
                End If
                If ActiveDba(3, d, e) = "0+3/4" Then
                    ActiveDba(3, d, e) = "0.75"
                End If
                If ActiveDba(3, d, e) = "1+1/4" Then
                    ActiveDba(3, d, e) = "1.25"
                End If
                If ActiveDba(3, d, e) = "1+1/2" Then
                    ActiveDba(3, d, e) = "1.5"
                End If
                If ActiveDba(3, d, e) = "2+1/2" Then
                    ActiveDba(3, d, e) = "2.5"
                End If
                If ActiveDba(3, d, e) = "3+1/2" Then
                    ActiveDba(3, d, e) = "3.5"
                End If
            Next e
        Next d

    End Sub
    ''' <summary>
    ''' Same load and decimal conversion as LoadDataBase2, for plane 4 from DataFolder4 and
    ''' DataBaseName4.
    ''' </summary>
    Sub LoadDataBase4()
        Call GetSubTab()
        c = 1
        Dim strm As StreamReader = New StreamReader("DataBase\" & DataFolder4 & "\" & DataBaseName4 & ".csv")
        Using (strm)
            Dim n
            While strm.Peek() > -1
                FileLine = strm.ReadLine()
                FileFields = FileLine.Split(",")
                If c = 1 Then
                    ColCount = FileFields(0)
                End If

                For n = 0 To ColCount - 1
                    ActiveDba(4, c, (n + 1)) = FileFields((n))
                Next n
                c = c + 1
            End While
        End Using
        LineQtyDbase4 = (c - 1)
        ' DropSubTab runs before the conversion here, unlike LoadDataBase1, where it follows the
        ' trailing-row trim.
        Call DropSubTab()

        Dim d
        For d = 1 To LineQtyDbase4
            Dim e
            ' Uses the ColCount from this file's header, which is still current because nothing
            ' reassigns it after the read loop.
            For e = 1 To Val(ColCount)
                If ActiveDba(4, d, e) = "0+1/8" Then
                    ActiveDba(4, d, e) = "0.125"
                End If
                If ActiveDba(4, d, e) = "0+1/4" Then
                    ActiveDba(4, d, e) = "0.25"
                End If
                If ActiveDba(4, d, e) = "0+3/8" Then
                    ActiveDba(4, d, e) = "0.375"
                End If
                If ActiveDba(4, d, e) = "0+1/2" Then
                    ActiveDba(4, d, e) = "0.5"
                End If
                If ActiveDba(4, d, e) = "0+3/4" Then
                    ActiveDba(4, d, e) = "0.75"
                End If
                If ActiveDba(4, d, e) = "1+1/4" Then
                    ActiveDba(4, d, e) = "1.25"
                End If
                If ActiveDba(4, d, e) = "1+1/2" Then
                    ActiveDba(4, d, e) = "1.5"
                End If
                If ActiveDba(4, d, e) = "2+1/2" Then
                    ActiveDba(4, d, e) = "2.5"
                End If
                If ActiveDba(4, d, e) = "3+1/2" Then
                    ActiveDba(4, d, e) = "3.5"
                End If
            Next e
        Next d

    End Sub
End Module
