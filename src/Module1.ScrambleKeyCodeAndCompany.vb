' Disguises two module-level strings in place with fixed character substitutions.
' Scramble_InputKeyCode rewrites the digits and dashes of InputKeyCode and then wraps the result
' in fixed marker text. Scramble_Company mirrors the letters of Company across the alphabet and
' turns spaces into a digit. Neither routine returns a value; callers read the changed globals
' afterwards. Each call changes its string again, so a routine must run only once per value if the
' result is to stay predictable.
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Microsoft.VisualBasic.PowerPacks


Partial Module Module1
    Public I As Object
    Public c As Object


    ''' <summary>
    ''' Maps each digit d to 9 - d and each dash to "p" in the first nine characters. For example,
    ''' "123-45678" becomes "876p54321", which is then stored as "M876p54321qV".
    ''' </summary>
    Public Sub Scramble_InputKeyCode()
        Dim index As Integer
        ' Only positions 1 to 9 are visited, so any characters past the ninth are left as they
        ' are. If the string is shorter, Mid returns an empty string for the missing positions, no
        ' branch matches, and nothing is written there.
        For index = 1 To 9
            ' The single ElseIf chain matters because each position is rewritten at most once per
            ' pass. With separate If blocks, "0" would become "9" and then be changed back to "0"
            ' later in the same pass.
            If Mid(InputKeyCode, index, 1) = "0" Then
                Mid(InputKeyCode, index, 1) = "9"
            ElseIf Mid(InputKeyCode, index, 1) = "1" Then
                Mid(InputKeyCode, index, 1) = "8"
            ElseIf Mid(InputKeyCode, index, 1) = "2" Then
                Mid(InputKeyCode, index, 1) = "7"
            ElseIf Mid(InputKeyCode, index, 1) = "3" Then
                Mid(InputKeyCode, index, 1) = "6"
            ElseIf Mid(InputKeyCode, index, 1) = "4" Then
                Mid(InputKeyCode, index, 1) = "5"
            ElseIf Mid(InputKeyCode, index, 1) = "5" Then
                Mid(InputKeyCode, index, 1) = "4"
            ElseIf Mid(InputKeyCode, index, 1) = "6" Then
                Mid(InputKeyCode, index, 1) = "3"
            ElseIf Mid(InputKeyCode, index, 1) = "7" Then
                Mid(InputKeyCode, index, 1) = "2"
            ElseIf Mid(InputKeyCode, index, 1) = "8" Then
                Mid(InputKeyCode, index, 1) = "1"
            ElseIf Mid(InputKeyCode, index, 1) = "9" Then
                Mid(InputKeyCode, index, 1) = "0"
            ElseIf Mid(InputKeyCode, index, 1) = "-" Then
                ' Any character not listed here, such as a letter or a space, passes through
                ' unchanged.
                Mid(InputKeyCode, index, 1) = "p"
            End If
        Next index
        ' Wrapping happens after the loop, so the added "M" and "qV" are never substituted.
        ' Calling the routine a second time adds the wrapper again and shifts which characters
        ' fall in positions 1 to 9.
        InputKeyCode = "M" & InputKeyCode & "qV"
    End Sub
    ''' <summary>
    ''' Uses an A-to-Z mirror, where a letter at alphabet position p becomes the letter at 27 - p,
    ''' and case is kept. A space becomes "7", and digits and punctuation are left untouched. For
    ''' example, "Ab Co" becomes "Zy7Xl".
    ''' </summary>
    Public Sub Scramble_Company()
        Dim index As Integer
        ' Len(Company) is read once when the loop starts. This is sound because the Mid statement
        ' replaces one character with one character and never changes the length.
        For index = 1 To Len(Company)
            'Code Here to scramble company name
            If Mid(Company, index, 1) = "A" Then
                Mid(Company, index, 1) = "Z"
            ElseIf Mid(Company, index, 1) = "B" Then
                Mid(Company, index, 1) = "Y"
            ElseIf Mid(Company, index, 1) = "C" Then
                Mid(Company, index, 1) = "X"
            ElseIf Mid(Company, index, 1) = "D" Then
                Mid(Company, index, 1) = "W"
            ElseIf Mid(Company, index, 1) = "E" Then
                Mid(Company, index, 1) = "V"
            ElseIf Mid(Company, index, 1) = "F" Then
                Mid(Company, index, 1) = "U"
            ElseIf Mid(Company, index, 1) = "G" Then
                Mid(Company, index, 1) = "T"
            ElseIf Mid(Company, index, 1) = "H" Then
                Mid(Company, index, 1) = "S"
            ElseIf Mid(Company, index, 1) = "I" Then
                Mid(Company, index, 1) = "R"
            ElseIf Mid(Company, index, 1) = "J" Then
                Mid(Company, index, 1) = "Q"
            ElseIf Mid(Company, index, 1) = "K" Then
                Mid(Company, index, 1) = "P"
            ElseIf Mid(Company, index, 1) = "L" Then
                Mid(Company, index, 1) = "O"
            ElseIf Mid(Company, index, 1) = "M" Then
                Mid(Company, index, 1) = "N"
            ElseIf Mid(Company, index, 1) = "N" Then
                Mid(Company, index, 1) = "M"
            ElseIf Mid(Company, index, 1) = "O" Then
                Mid(Company, index, 1) = "L"
            ElseIf Mid(Company, index, 1) = "P" Then
                Mid(Company, index, 1) = "K"
            ElseIf Mid(Company, index, 1) = "Q" Then
                Mid(Company, index, 1) = "J"
            ElseIf Mid(Company, index, 1) = "R" Then
                Mid(Company, index, 1) = "I"
            ElseIf Mid(Company, index, 1) = "S" Then
                Mid(Company, index, 1) = "H"
            ElseIf Mid(Company, index, 1) = "T" Then
                Mid(Company, index, 1) = "G"
            ElseIf Mid(Company, index, 1) = "U" Then
                Mid(Company, index, 1) = "F"
            ElseIf Mid(Company, index, 1) = "V" Then
                Mid(Company, index, 1) = "E"
            ElseIf Mid(Company, index, 1) = "W" Then
                Mid(Company, index, 1) = "D"
            ElseIf Mid(Company, index, 1) = "X" Then
                Mid(Company, index, 1) = "C"
            ElseIf Mid(Company, index, 1) = "Y" Then
                Mid(Company, index, 1) = "B"
            ElseIf Mid(Company, index, 1) = "Z" Then
                Mid(Company, index, 1) = "A"
            ElseIf Mid(Company, index, 1) = " " Then
                ' Unlike the letter pairs, this mapping has no reverse: "7" is never mapped back
                ' to a space. Running the routine twice therefore restores the letters, but spaces
                ' remain "7".
                Mid(Company, index, 1) = "7"
            ElseIf Mid(Company, index, 1) = "a" Then
                Mid(Company, index, 1) = "z"
            ElseIf Mid(Company, index, 1) = "b" Then
                Mid(Company, index, 1) = "y"
            ElseIf Mid(Company, index, 1) = "c" Then
                Mid(Company, index, 1) = "x"
            ElseIf Mid(Company, index, 1) = "d" Then
                Mid(Company, index, 1) = "w"
            ElseIf Mid(Company, index, 1) = "e" Then
                Mid(Company, index, 1) = "v"
            ElseIf Mid(Company, index, 1) = "f" Then
                Mid(Company, index, 1) = "u"
            ElseIf Mid(Company, index, 1) = "g" Then
                Mid(Company, index, 1) = "t"
            ElseIf Mid(Company, index, 1) = "h" Then
                Mid(Company, index, 1) = "s"
            ElseIf Mid(Company, index, 1) = "i" Then
                Mid(Company, index, 1) = "r"
            ElseIf Mid(Company, index, 1) = "j" Then
                Mid(Company, index, 1) = "q"
            ElseIf Mid(Company, index, 1) = "k" Then
                Mid(Company, index, 1) = "p"
            ElseIf Mid(Company, index, 1) = "l" Then
                Mid(Company, index, 1) = "o"
            ElseIf Mid(Company, index, 1) = "m" Then
                Mid(Company, index, 1) = "n"
            ElseIf Mid(Company, index, 1) = "n" Then
                Mid(Company, index, 1) = "m"
            ElseIf Mid(Company, index, 1) = "o" Then
                Mid(Company, index, 1) = "l"
            ElseIf Mid(Company, index, 1) = "p" Then
                Mid(Company, index, 1) = "k"
            ElseIf Mid(Company, index, 1) = "q" Then
                Mid(Company, index, 1) = "j"
            ElseIf Mid(Company, index, 1) = "r" Then
                Mid(Company, index, 1) = "i"
            ElseIf Mid(Company, index, 1) = "s" Then
                Mid(Company, index, 1) = "h"
            ElseIf Mid(Company, index, 1) = "t" Then
                Mid(Company, index, 1) = "g"
            ElseIf Mid(Company, index, 1) = "u" Then
                Mid(Company, index, 1) = "f"
            ElseIf Mid(Company, index, 1) = "v" Then
                Mid(Company, index, 1) = "e"
            ElseIf Mid(Company, index, 1) = "w" Then
                Mid(Company, index, 1) = "d"
            ElseIf Mid(Company, index, 1) = "x" Then
                Mid(Company, index, 1) = "c"
            ElseIf Mid(Company, index, 1) = "y" Then
                Mid(Company, index, 1) = "b"
            ElseIf Mid(Company, index, 1) = "z" Then
                Mid(Company, index, 1) = "a"
            End If
        Next index

    End Sub

End Module
