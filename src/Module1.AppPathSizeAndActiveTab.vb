' Derives a registration key code from the user and company names, works out whether the program
' runs from its development folder, and loads and saves small settings files. GetAppPath sets the
' current directory and LocalPathActive. Every settings routine then reads LocalPathActive to
' choose between a relative Database path and a folder under My Documents named from AppName and
' VersionNumber. The loaders share the module-level line counter c and the scratch string A. When
' the first file cannot be read they fall back to the copy under Database, and they leave their
' results in module-level fields such as ActiveTab and the frmCyvibex position values.
Imports System.IO

Partial Module Module1

    Public Sub MakeKeyCodeCyvibexPlus()
        ' Both strings start as default digits. A position is overwritten only when the matching
        ' character is a letter A–Z or a space, so short names or other characters keep the
        ' default digit.
        ScrambledKeyCodeChkString = "564"
        ScrambledKeyCodeChkString2 = "83782"
        ChkNamee = UCase(Namee)
        ChkNamee2 = UCase(Company)
        ' Letters map to digits 1–9 in a repeating cycle: B, K and T give 1, while A, J and S give
        ' 9, and a space gives 8. Example: the name "Bob" becomes BOB, which gives 1, 5, 1, so the
        ' first part is "151".
        For I As Integer = 1 To 3
            If Mid(ChkNamee, I, 1) = "A" Then Mid(ScrambledKeyCodeChkString, I, 1) = "9"
            If Mid(ChkNamee, I, 1) = "B" Then Mid(ScrambledKeyCodeChkString, I, 1) = "1"
            If Mid(ChkNamee, I, 1) = "C" Then Mid(ScrambledKeyCodeChkString, I, 1) = "2"
            If Mid(ChkNamee, I, 1) = "D" Then Mid(ScrambledKeyCodeChkString, I, 1) = "3"
            If Mid(ChkNamee, I, 1) = "E" Then Mid(ScrambledKeyCodeChkString, I, 1) = "4"
            If Mid(ChkNamee, I, 1) = "F" Then Mid(ScrambledKeyCodeChkString, I, 1) = "5"
            If Mid(ChkNamee, I, 1) = "G" Then Mid(ScrambledKeyCodeChkString, I, 1) = "6"
            If Mid(ChkNamee, I, 1) = "H" Then Mid(ScrambledKeyCodeChkString, I, 1) = "7"
            If Mid(ChkNamee, I, 1) = "I" Then Mid(ScrambledKeyCodeChkString, I, 1) = "8"
            If Mid(ChkNamee, I, 1) = "J" Then Mid(ScrambledKeyCodeChkString, I, 1) = "9"
            If Mid(ChkNamee, I, 1) = "K" Then Mid(ScrambledKeyCodeChkString, I, 1) = "1"
            If Mid(ChkNamee, I, 1) = "L" Then Mid(ScrambledKeyCodeChkString, I, 1) = "2"
            If Mid(ChkNamee, I, 1) = "M" Then Mid(ScrambledKeyCodeChkString, I, 1) = "3"
            If Mid(ChkNamee, I, 1) = "N" Then Mid(ScrambledKeyCodeChkString, I, 1) = "4"
            If Mid(ChkNamee, I, 1) = "O" Then Mid(ScrambledKeyCodeChkString, I, 1) = "5"
            If Mid(ChkNamee, I, 1) = "P" Then Mid(ScrambledKeyCodeChkString, I, 1) = "6"
            If Mid(ChkNamee, I, 1) = "Q" Then Mid(ScrambledKeyCodeChkString, I, 1) = "7"
            If Mid(ChkNamee, I, 1) = "R" Then Mid(ScrambledKeyCodeChkString, I, 1) = "8"
            If Mid(ChkNamee, I, 1) = "S" Then Mid(ScrambledKeyCodeChkString, I, 1) = "9"
            If Mid(ChkNamee, I, 1) = "T" Then Mid(ScrambledKeyCodeChkString, I, 1) = "1"
            If Mid(ChkNamee, I, 1) = "U" Then Mid(ScrambledKeyCodeChkString, I, 1) = "2"
            If Mid(ChkNamee, I, 1) = "V" Then Mid(ScrambledKeyCodeChkString, I, 1) = "3"
            If Mid(ChkNamee, I, 1) = "W" Then Mid(ScrambledKeyCodeChkString, I, 1) = "4"
            If Mid(ChkNamee, I, 1) = "X" Then Mid(ScrambledKeyCodeChkString, I, 1) = "5"
            If Mid(ChkNamee, I, 1) = "Y" Then Mid(ScrambledKeyCodeChkString, I, 1) = "6"
            If Mid(ChkNamee, I, 1) = "Z" Then Mid(ScrambledKeyCodeChkString, I, 1) = "7"
            If Mid(ChkNamee, I, 1) = " " Then Mid(ScrambledKeyCodeChkString, I, 1) = "8"
        Next I
        ' The company uses its first five characters. Example: "Acme" becomes ACME, which gives 9,
        ' 2, 3, 4. The fifth position has no character, so it keeps the default 2, giving "92342".
        For I As Integer = 1 To 5
            If Mid(ChkNamee2, I, 1) = "A" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "9"
            If Mid(ChkNamee2, I, 1) = "B" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "1"
            If Mid(ChkNamee2, I, 1) = "C" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "2"
            If Mid(ChkNamee2, I, 1) = "D" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "3"
            If Mid(ChkNamee2, I, 1) = "E" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "4"
            If Mid(ChkNamee2, I, 1) = "F" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "5"
            If Mid(ChkNamee2, I, 1) = "G" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "6"
            If Mid(ChkNamee2, I, 1) = "H" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "7"
            If Mid(ChkNamee2, I, 1) = "I" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "8"
            If Mid(ChkNamee2, I, 1) = "J" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "9"
            If Mid(ChkNamee2, I, 1) = "K" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "1"
            If Mid(ChkNamee2, I, 1) = "L" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "2"
            If Mid(ChkNamee2, I, 1) = "M" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "3"
            If Mid(ChkNamee2, I, 1) = "N" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "4"
            If Mid(ChkNamee2, I, 1) = "O" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "5"
            If Mid(ChkNamee2, I, 1) = "P" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "6"
            If Mid(ChkNamee2, I, 1) = "Q" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "7"
            If Mid(ChkNamee2, I, 1) = "R" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "8"
            If Mid(ChkNamee2, I, 1) = "S" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "9"
            If Mid(ChkNamee2, I, 1) = "T" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "1"
            If Mid(ChkNamee2, I, 1) = "U" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "2"
            If Mid(ChkNamee2, I, 1) = "V" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "3"
            If Mid(ChkNamee2, I, 1) = "W" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "4"
            If Mid(ChkNamee2, I, 1) = "X" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "5"
            If Mid(ChkNamee2, I, 1) = "Y" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "6"
            If Mid(ChkNamee2, I, 1) = "Z" Then Mid(ScrambledKeyCodeChkString2, I, 1) = "7"
            If Mid(ChkNamee2, I, 1) = " " Then Mid(ScrambledKeyCodeChkString2, I, 1) = "8"
        Next I
        ScrambledKeyCodeChkString = Trim(ScrambledKeyCodeChkString)
        ' With the examples above, KeyCode becomes "151-92342". The Mid assignments replace
        ' characters in place without changing string lengths, so the result is three digits, a
        ' hyphen and five digits.
        KeyCode = Mid(ScrambledKeyCodeChkString, 1, 3) + "-" + Mid(ScrambledKeyCodeChkString2, 1, 5)
    End Sub

    Public Sub MyDocsCreatFolder()
        Try
            ' The My Documents folder is only needed when settings are not kept in the local
            ' Database folder. Its name must match the one built by the save and load routines
            ' below.
            If LocalPathActive = False Then
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + AppName + " " + VersionNumber)
            End If
        Catch ex As Exception
            ' Any failure is reported to the user and the program carries on.
            MsgBox("Error at MyDocsCreatFolder")
        End Try
    End Sub

    Public Sub GetAppPath()
        A = Application.ExecutablePath
        ' S starts as the path length minus 21, which is the cut used for the exact development
        ' executable path tested next.
        S = Len(A) - 21

        If A = "C:\Active\zpl\Apps\Windows Desktop\Cyvibex-Pro 12.0\bin\Release\Cyvibex-Pro 12.1.exe" Then GoTo JumpMark
        ' For any other location the cut is the file name length: AppName, a space,
        ' ShortVersionNumber and four characters for ".exe". Example: a 20-character file name at
        ' the end of a 60-character path leaves the first 40 characters, including the trailing
        ' backslash.
        S = Len(A) - Trim(Str((Val(Len(AppName + " " + ShortVersionNumber))) + 4))

JumpMark:
        S = Mid(A, 1, S)
        ' Changing the current directory to the program folder makes the relative "Database\..."
        ' paths used by the loaders and by SaveSizeAndLocation resolve there, so this must run
        ' before them.
        ChDir(S)
        S = CurDir() + "\"
        ' A folder under C:\Active marks a local installation. In that case the settings files are
        ' kept in Database\Gensets instead of My Documents.
        If (Mid(S, 1, 9)) = "C:\Active" Then
            LocalPathActive = True
        Else : LocalPathActive = False
        End If
    End Sub

    Public Sub SaveSizeAndLocation()
        Dim S As String
        Dim writer As System.IO.StreamWriter
        ' The path choice mirrors LoadSizeAndLocation, so the values saved here are the ones found
        ' on the next load.
        If LocalPathActive = True Then
            AnyPath = "Database\Gensets\SizeAndLocation.set"
        Else
            AnyPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + AppName + " " + VersionNumber, "SizeAndLocation.set")
        End If

        S = AnyPath

        ' False overwrites the file instead of appending. The lines are written as top, left,
        ' width, height, which is the order LoadSizeAndLocation assigns them by line number.
        writer = My.Computer.FileSystem.OpenTextFileWriter(S, False)
        writer.WriteLine(frmCyvibexTop)
        writer.WriteLine(frmCyvibexLeft)
        writer.WriteLine(frmCyvibexWidth)
        writer.WriteLine(frmCyvibexHeight)
        writer.Close()
    End Sub

    Public Sub LoadSizeAndLocation()
        Dim reader As StreamReader
        Dim reader2 As StreamReader
        Dim ex As Exception

        If LocalPathActive = True Then
            AnyPath = "Database\Gensets\SizeAndLocation.set"
        Else
            AnyPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + AppName + " " + VersionNumber, "SizeAndLocation.set")
        End If
        c = 1
        Try
            reader = New StreamReader(AnyPath)
            Using (reader)
                Do While reader.Peek > -1
                    A = reader.ReadLine

                    If c = 1 Then
                        frmCyvibexTop = A
                    End If
                    If c = 2 Then
                        frmCyvibexLeft = A
                    End If
                    If c = 3 Then
                        frmCyvibexWidth = A
                    End If
                    If c = 4 Then
                        frmCyvibexHeight = A
                    End If
                    c = c + 1
                Loop
            End Using
        Catch ex
            reader2 = New StreamReader("Database\Gensets\SizeAndLocation.set")
            Using (reader2)
                Do While reader2.Peek > -1
                    A = reader2.ReadLine

                    If c = 1 Then
                        frmCyvibexTop = A
                    End If
                    If c = 2 Then
                        frmCyvibexLeft = A
                    End If
                    If c = 3 Then
                        frmCyvibexWidth = A
                    End If
                    If c = 4 Then
                        frmCyvibexHeight = A
                    End If
                    c = c + 1
                Loop
            End Using
        End Try

        ' If any value is below its minimum, all four are reset to 0 and written back, so a bad
        ' position is not reused. Example: top 5 with left 100, width 800 and height 600 still
        ' resets all four.
        If frmCyvibexTop < 10 Or frmCyvibexLeft < 10 Or frmCyvibexWidth < 120 Or frmCyvibexHeight < 84 Then
            frmCyvibexTop = 0 : frmCyvibexLeft = 0 : frmCyvibexWidth = 0 : frmCyvibexHeight = 0
            SaveSizeAndLocation()
        End If

    End Sub

    Public Sub LoadActiveTab()
        Dim reader As StreamReader
        Dim reader2 As StreamReader
        Dim ex As Exception
        If LocalPathActive = True Then
            AnyPath = "Database\Gensets\ActiveTab.set"
        Else
            AnyPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + AppName + " " + VersionNumber, "ActiveTab.set")
        End If
        ' Only the first line of the file is kept, in ActiveTab. An empty file leaves ActiveTab
        ' unchanged.
        c = 1
        Try
            reader = New StreamReader(AnyPath)
            Using (reader)
                Do While reader.Peek > -1
                    A = reader.ReadLine

                    If c = 1 Then
                        ActiveTab = A
                    End If
                    c = c + 1
                Loop
            End Using
        Catch ex
            reader2 = New StreamReader("Database\Gensets\ActiveTab.set")
            Using (reader2)
                Do While reader2.Peek > -1
                    A = reader2.ReadLine
                    If c = 1 Then
                        ActiveTab = A
                    End If
                    c = c + 1
                Loop
            End Using
        End Try
    End Sub
    Public Sub LoadActiveSubSector()
        Dim reader As StreamReader
        Dim reader2 As StreamReader
        Dim ex As Exception
        If LocalPathActive = True Then
            ' The file name comes from ActiveSubSector. In a local installation the file sits in a
            ' Database subfolder with the same name.
            AnyPath = "Database\" + ActiveSubSector + "\" + ActiveSubSector + ".set"
        Else
            AnyPath = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + AppName + " " + VersionNumber, ActiveSubSector + ".set")
        End If
        WhiteBlock()
        c = 1
        Try
            reader = New StreamReader(AnyPath)
            Using (reader)
                Do While reader.Peek > -1
                    A = reader.ReadLine
                    ' The first line goes into ActiveTab, the same field LoadActiveTab fills, so
                    ' whichever of the two runs last decides its value.
                    If c = 1 Then
                        ActiveTab = A
                    End If
                    c = c + 1
                Loop
            End Using
        Catch ex
            ' The fallback reads the local Database copy regardless of LocalPathActive.
            reader2 = New StreamReader("Database\" + ActiveSubSector + "\" + ActiveSubSector + ".set")
            Using (reader2)
                Do While reader2.Peek > -1
                    A = reader2.ReadLine
                    If c = 1 Then
                        ActiveTab = A
                    End If
                    c = c + 1
                Loop
            End Using
        End Try
    End Sub

    ''' <summary>
    ''' This sets the text colour of the combo box and the six buttons on frmCyvibex.
    ''' </summary>
    Public Sub AllBtnsWhite()
        ' Only these seven controls are changed. Any other control on frmCyvibex keeps its current
        ' colour.
        frmCyvibex.Combo1.ForeColor = Color.White
        frmCyvibex.Btn1.ForeColor = Color.White
        frmCyvibex.Btn2.ForeColor = Color.White
        frmCyvibex.Btn3.ForeColor = Color.White
        frmCyvibex.Btn4.ForeColor = Color.White
        frmCyvibex.Btn5.ForeColor = Color.White
        frmCyvibex.Btn6.ForeColor = Color.White
    End Sub

End Module
