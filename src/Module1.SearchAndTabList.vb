' Loads a six-column search table from a CSV, searches it and keeps a short tab list plus a saved
' index on disk, all through module-level arrays and counters shared across Module1.
' LoadSearchFile fills SearchRef and sets SearchFileQty, which Find then uses as its row bound to
' fill frmSearch's list box and the parallel SearchTab array. LoadTabList and SaveTablist move
' TabListTab and TabListQty between memory and a file under either a local folder or the user's
' Documents folder, chosen by LocalPathActive. The shared string A is used as scratch by
' LoadSearchFile and Find and as the in-place target of UnScrambleUserName, so each of these calls
' overwrites what the others left there.
Imports System.IO
Partial Module Module1

    ''' <summary>
    ''' Row count of SearchRef; only LoadSearchFile sets it, so Find sees the loaded rows only after
    ''' LoadSearchFile has run.
    ''' </summary>
    Public SearchFileQty As Object
    ''' <summary>
    ''' Mirrors each ASCII letter within its own case and each digit within 0-9, for example "Ab3"
    ''' becomes "Zy6". The mapping is its own inverse, so a second call restores the original text;
    ''' any other character is left unchanged.
    ''' </summary>
    Public Sub UnScrambleUserName()
        For I As Integer = 1 To Len(A)
            ' The ElseIf chain stops at the first match, so a character that has just been
            ' replaced is not mapped again in the same pass.
            If (Mid(A, I, 1) = "A") = True Then
                ' The Mid statement overwrites one character in place, so A keeps its length and
                ' the loop bound stays valid.
                Mid(A, I) = "Z"
            ElseIf (Mid(A, I, 1) = "B") = True Then
                Mid(A, I) = "Y"
            ElseIf (Mid(A, I, 1) = "C") = True Then
                Mid(A, I) = "X"
            ElseIf (Mid(A, I, 1) = "D") = True Then
                Mid(A, I) = "W"
            ElseIf (Mid(A, I, 1) = "E") = True Then
                Mid(A, I) = "V"
            ElseIf (Mid(A, I, 1) = "F") = True Then
                Mid(A, I) = "U"
            ElseIf (Mid(A, I, 1) = "G") = True Then
                Mid(A, I) = "T"
            ElseIf (Mid(A, I, 1) = "H") = True Then
                Mid(A, I) = "S"
            ElseIf (Mid(A, I, 1) = "I") = True Then
                Mid(A, I) = "R"
            ElseIf (Mid(A, I, 1) = "J") = True Then
                Mid(A, I) = "Q"
            ElseIf (Mid(A, I, 1) = "K") = True Then
                Mid(A, I) = "P"
            ElseIf (Mid(A, I, 1) = "L") = True Then
                Mid(A, I) = "O"
            ElseIf (Mid(A, I, 1) = "M") = True Then
                Mid(A, I) = "N"
            ElseIf (Mid(A, I, 1) = "N") = True Then
                Mid(A, I) = "M"
            ElseIf (Mid(A, I, 1) = "O") = True Then
                Mid(A, I) = "L"
            ElseIf (Mid(A, I, 1) = "P") = True Then
                Mid(A, I) = "K"
            ElseIf (Mid(A, I, 1) = "Q") = True Then
                Mid(A, I) = "J"
            ElseIf (Mid(A, I, 1) = "R") = True Then
                Mid(A, I) = "I"
            ElseIf (Mid(A, I, 1) = "S") = True Then
                Mid(A, I) = "H"
            ElseIf (Mid(A, I, 1) = "T") = True Then
                Mid(A, I) = "G"
            ElseIf (Mid(A, I, 1) = "U") = True Then
                Mid(A, I) = "F"
            ElseIf (Mid(A, I, 1) = "V") = True Then
                Mid(A, I) = "E"
            ElseIf (Mid(A, I, 1) = "W") = True Then
                Mid(A, I) = "D"
            ElseIf (Mid(A, I, 1) = "X") = True Then
                Mid(A, I) = "C"
            ElseIf (Mid(A, I, 1) = "Y") = True Then
                Mid(A, I) = "B"
            ElseIf (Mid(A, I, 1) = "Z") = True Then
                Mid(A, I) = "A"
            ElseIf (Mid(A, I, 1) = "a") = True Then
                Mid(A, I) = "z"
            ElseIf (Mid(A, I, 1) = "b") = True Then
                Mid(A, I) = "y"
            ElseIf (Mid(A, I, 1) = "c") = True Then
                Mid(A, I) = "x"
            ElseIf (Mid(A, I, 1) = "d") = True Then
                Mid(A, I) = "w"
            ElseIf (Mid(A, I, 1) = "e") = True Then
                Mid(A, I) = "v"
            ElseIf (Mid(A, I, 1) = "f") = True Then
                Mid(A, I) = "u"
            ElseIf (Mid(A, I, 1) = "g") = True Then
                Mid(A, I) = "t"
            ElseIf (Mid(A, I, 1) = "h") = True Then
                Mid(A, I) = "s"
            ElseIf (Mid(A, I, 1) = "i") = True Then
                Mid(A, I) = "r"
            ElseIf (Mid(A, I, 1) = "j") = True Then
                Mid(A, I) = "q"
            ElseIf (Mid(A, I, 1) = "k") = True Then
                Mid(A, I) = "p"
            ElseIf (Mid(A, I, 1) = "l") = True Then
                Mid(A, I) = "o"
            ElseIf (Mid(A, I, 1) = "m") = True Then
                Mid(A, I) = "n"
            ElseIf (Mid(A, I, 1) = "n") = True Then
                Mid(A, I) = "m"
            ElseIf (Mid(A, I, 1) = "o") = True Then
                Mid(A, I) = "l"
            ElseIf (Mid(A, I, 1) = "p") = True Then
                Mid(A, I) = "k"
            ElseIf (Mid(A, I, 1) = "q") = True Then
                Mid(A, I) = "j"
            ElseIf (Mid(A, I, 1) = "r") = True Then
                Mid(A, I) = "i"
            ElseIf (Mid(A, I, 1) = "s") = True Then
                Mid(A, I) = "h"
            ElseIf (Mid(A, I, 1) = "t") = True Then
                Mid(A, I) = "g"
            ElseIf (Mid(A, I, 1) = "u") = True Then
                Mid(A, I) = "f"
            ElseIf (Mid(A, I, 1) = "v") = True Then
                Mid(A, I) = "e"
            ElseIf (Mid(A, I, 1) = "w") = True Then
                Mid(A, I) = "d"
            ElseIf (Mid(A, I, 1) = "x") = True Then
                Mid(A, I) = "c"
            ElseIf (Mid(A, I, 1) = "y") = True Then
                Mid(A, I) = "b"
            ElseIf (Mid(A, I, 1) = "z") = True Then
                Mid(A, I) = "a"
            ElseIf (Mid(A, I, 1) = "0") = True Then
                Mid(A, I) = "9"
            ElseIf (Mid(A, I, 1) = "1") = True Then
                Mid(A, I) = "8"
            ElseIf (Mid(A, I, 1) = "2") = True Then
                Mid(A, I) = "7"
            ElseIf (Mid(A, I, 1) = "3") = True Then
                Mid(A, I) = "6"
            ElseIf (Mid(A, I, 1) = "4") = True Then
                Mid(A, I) = "5"
            ElseIf (Mid(A, I, 1) = "5") = True Then
                Mid(A, I) = "4"
            ElseIf (Mid(A, I, 1) = "6") = True Then
                Mid(A, I) = "3"
            ElseIf (Mid(A, I, 1) = "7") = True Then
                Mid(A, I) = "2"
            ElseIf (Mid(A, I, 1) = "8") = True Then
                Mid(A, I) = "1"
            ElseIf (Mid(A, I, 1) = "9") = True Then
                Mid(A, I) = "0"
            End If
        Next I
    End Sub
    ''' <summary>
    ''' Rows and columns of SearchRef are 1-based: line n of the CSV goes to row n, field k
    ''' (0-based) to column k+1.
    ''' </summary>
    Public Sub LoadSearchFile()
        Any_x = 1
        c = 1
        ' A relative path, resolved against the process's current directory.
        Using reader As StreamReader = New StreamReader("Database\Gensets\" + "SearchFile.csv")
            Do While reader.Peek() > -1
                FileLine = reader.ReadLine()
                ' A plain split on commas, so a field cannot contain a comma, and every line needs
                ' at least six fields or indexing FileFields throws.
                FileFields = FileLine.Split(",")
                ColCount = 6
                ' Only the first six fields are stored; any extra fields on a line are ignored.
                For I As Object = 0 To ColCount - 1
                    A = FileFields(I)
                    SearchRef(c, I + 1) = FileFields(I)
                Next I
                c = c + 1
            Loop
        End Using
        ' c ends one past the last row, so three lines give c = 4 and a count of 3; an empty file
        ' gives 0.
        SearchFileQty = c - 1
        A = (SearchRef(12, 6))
    End Sub

    ''' <summary>
    ''' Both sides are upper-cased, so matching ignores case. Because this is a Like pattern, the
    ''' characters ? # [ in the search text act as wildcards; if the text is not a valid pattern,
    ''' each [ is taken literally.
    ''' </summary>
    Public Sub Find()
        frmSearch.ListBox1.Items.Clear()
        ' sc is the next free slot of SearchTab; when the loop ends, the number of matches is sc -
        ' 1.
        sc = 1
        A = UCase(SearchString)
        Try
            ' The empty If only tests whether the text is a valid Like pattern; an invalid pattern
            ' raises the ArgumentException that is handled below.
            If A Like "*" & A & "*" Then
            End If
        Catch ex As ArgumentException
            ' "[[]" is a character class that holds only "[", which is how Like matches a literal
            ' bracket.
            A = Replace(A, "[", "[[]")
        End Try
        For I As Integer = 1 To SearchFileQty
            ' Columns 2 to 5 are searched. Column 1 is not matched but is kept as the row's key,
            ' and column 6 is neither. Like and = share precedence and bind tighter than Or, so
            ' each test is a separate Like.
            If UCase(SearchRef(I, 2)) Like "*" & A & "*" Or UCase(SearchRef(I, 3)) Like "*" & A & "*" Or UCase(SearchRef(I, 4)) Like "*" & A & "*" Or UCase(SearchRef(I, 5)) Like "*" & A & "*" = True Then
                ' List box item i (0-based) pairs with SearchTab(i + 1), because the two are
                ' appended together.
                frmSearch.ListBox1.Items.Add(SearchRef(I, 2))
                SearchTab(sc) = SearchRef(I, 1)
                sc = sc + 1
            End If
        Next I
    End Sub
    ''' <summary>
    ''' The file is opened with append False, so each save replaces the whole file.
    ''' </summary>
    Public Sub SaveTablist()
        If LocalPathActive = True Then
            AnyPath = ("Database\Gensets\" & "TabList.set")
        Else
            AnyPath = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "TabList.set")
        End If
        Dim file As System.IO.StreamWriter
        file = My.Computer.FileSystem.OpenTextFileWriter(AnyPath, False)
        ' With up to ten entries, all are written in order. A count above 11 matches neither
        ' branch, so the file is left empty.
        If TabListQty < 11 Then
            For I As Integer = 1 To TabListQty
                file.WriteLine(TabListTab(I))
            Next
        End If
        ' With eleven entries, entry 1 is dropped and entries 2 to 11 are written, so the file
        ' holds at most ten lines.
        If TabListQty = 11 Then
            For I As Integer = 2 To 11
                file.WriteLine(TabListTab(I))
            Next
            ' The counters now match the ten lines written, and the index points at the last of
            ' them.
            TabListQty = 10 : TablistIndex = 10
        End If
        file.Close()
    End Sub
    Public Sub LoadTabList()
        If LocalPathActive = True Then
            AnyPath = ("Database\Gensets\" & "TabList.set")
        Else
            AnyPath = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "TabList.set")
        End If
        c = 1
        ' Any failure on the chosen path, such as a missing file, falls through to the bundled
        ' copy in the local folder.
        Try
            Using reader As StreamReader = New StreamReader(AnyPath)
                Do While reader.Peek() > -1
                    FileLine = reader.ReadLine()
                    ' Each line becomes one entry, starting at TabListTab(1).
                    TabListTab(c) = FileLine
                    c = c + 1
                Loop
            End Using
            ' c ends one past the last stored line, so the count is c - 1.
            TabListQty = c - 1
        Catch
            ' If this fallback read also fails, its exception leaves the Catch block and reaches
            ' the caller.
            Using reader As StreamReader = New StreamReader("Database\Gensets\" & "TabList.set")
                Do While reader.Peek() > -1
                    FileLine = reader.ReadLine()
                    TabListTab(c) = FileLine
                    c = c + 1
                Loop
            End Using
            TabListQty = c - 1
        End Try
    End Sub
    ''' <summary>
    ''' Same path choice as the tab list. The file is overwritten and holds only the single value of
    ''' TablistIndex.
    ''' </summary>
    Public Sub SaveTabListIndex()
        If LocalPathActive = True Then
            AnyPath = ("Database\Gensets\" & "TablistIndex.set")
        Else
            AnyPath = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & AppName & " " & VersionNumber, "TablistIndex.set")
        End If
        Dim file As System.IO.StreamWriter
        file = My.Computer.FileSystem.OpenTextFileWriter(AnyPath, False)
        file.WriteLine(TablistIndex)
        file.Close()
    End Sub

End Module
