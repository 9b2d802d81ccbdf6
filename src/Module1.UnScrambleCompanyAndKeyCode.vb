' Decodes two strings in place by character substitution. UnScramble_Company mirrors each letter
' of Company across the alphabet, keeping its case, and turns "7" into a space.
' UnScramble_InputKeyCode replaces each digit d with 9 − d and "p" with "-" in positions 2 to 10
' of InputKeyCode, then drops the first character. Both routines overwrite the variables they
' read, so a second call on the same value applies the substitution again rather than leaving the
' text as it is.
Partial Module Module1

    ''' <summary>
    ''' Walks Company one character at a time, from position 1 to its length, and rewrites that
    ''' position with the Mid statement, which leaves the length unchanged. An empty Company skips
    ''' the loop and stays empty. Example: "Gvhg7Xl" becomes "Test Co" (G→T, v→e, h→s, g→t, 7→space,
    ''' X→C, l→o).
    ''' </summary>
    Public Sub UnScramble_Company()
        'This is a simple routine that UnScrambles the Company text string.
        For N = 1 To Len(Company)
            ' Exactly one branch runs per position, and the loop never visits that position again.
            ' This is why symmetric pairs such as A↔Z or M↔N swap cleanly instead of flipping
            ' back.
            If Mid(Company, N, 1) = "A" Then
                Mid(Company, N, 1) = "Z"
            ElseIf Mid(Company, N, 1) = "B" Then
                Mid(Company, N, 1) = "Y"
            ElseIf Mid(Company, N, 1) = "C" Then
                Mid(Company, N, 1) = "X"
            ElseIf Mid(Company, N, 1) = "D" Then
                Mid(Company, N, 1) = "W"
            ElseIf Mid(Company, N, 1) = "E" Then
                Mid(Company, N, 1) = "V"
            ElseIf Mid(Company, N, 1) = "F" Then
                Mid(Company, N, 1) = "U"
            ElseIf Mid(Company, N, 1) = "G" Then
                Mid(Company, N, 1) = "T"
            ElseIf Mid(Company, N, 1) = "H" Then
                Mid(Company, N, 1) = "S"
            ElseIf Mid(Company, N, 1) = "I" Then
                Mid(Company, N, 1) = "R"
            ElseIf Mid(Company, N, 1) = "J" Then
                Mid(Company, N, 1) = "Q"
            ElseIf Mid(Company, N, 1) = "K" Then
                Mid(Company, N, 1) = "P"
            ElseIf Mid(Company, N, 1) = "L" Then
                Mid(Company, N, 1) = "O"
            ElseIf Mid(Company, N, 1) = "M" Then
                Mid(Company, N, 1) = "N"
            ElseIf Mid(Company, N, 1) = "N" Then
                Mid(Company, N, 1) = "M"
            ElseIf Mid(Company, N, 1) = "O" Then
                Mid(Company, N, 1) = "L"
            ElseIf Mid(Company, N, 1) = "P" Then
                Mid(Company, N, 1) = "K"
            ElseIf Mid(Company, N, 1) = "Q" Then
                Mid(Company, N, 1) = "J"
            ElseIf Mid(Company, N, 1) = "R" Then
                Mid(Company, N, 1) = "I"
            ElseIf Mid(Company, N, 1) = "S" Then
                Mid(Company, N, 1) = "H"
            ElseIf Mid(Company, N, 1) = "T" Then
                Mid(Company, N, 1) = "G"
            ElseIf Mid(Company, N, 1) = "U" Then
                Mid(Company, N, 1) = "F"
            ElseIf Mid(Company, N, 1) = "V" Then
                Mid(Company, N, 1) = "E"
            ElseIf Mid(Company, N, 1) = "W" Then
                Mid(Company, N, 1) = "D"
            ElseIf Mid(Company, N, 1) = "X" Then
                Mid(Company, N, 1) = "C"
            ElseIf Mid(Company, N, 1) = "Y" Then
                Mid(Company, N, 1) = "B"
            ElseIf Mid(Company, N, 1) = "Z" Then
                Mid(Company, N, 1) = "A"

            ElseIf Mid(Company, N, 1) = "7" Then
                ' A space in the decoded text is carried as "7". Any "7" in the input therefore
                ' comes out as a space. Every other digit, space or punctuation mark matches no
                ' branch and is kept as it is.
                Mid(Company, N, 1) = " "

            ElseIf Mid(Company, N, 1) = "a" Then
                Mid(Company, N, 1) = "z"
            ElseIf Mid(Company, N, 1) = "b" Then
                Mid(Company, N, 1) = "y"
            ElseIf Mid(Company, N, 1) = "c" Then
                Mid(Company, N, 1) = "x"
            ElseIf Mid(Company, N, 1) = "d" Then
                Mid(Company, N, 1) = "w"
            ElseIf Mid(Company, N, 1) = "e" Then
                Mid(Company, N, 1) = "v"
            ElseIf Mid(Company, N, 1) = "f" Then
                Mid(Company, N, 1) = "u"
            ElseIf Mid(Company, N, 1) = "g" Then
                Mid(Company, N, 1) = "t"
            ElseIf Mid(Company, N, 1) = "h" Then
                Mid(Company, N, 1) = "s"
            ElseIf Mid(Company, N, 1) = "i" Then
                Mid(Company, N, 1) = "r"
            ElseIf Mid(Company, N, 1) = "j" Then
                Mid(Company, N, 1) = "q"
            ElseIf Mid(Company, N, 1) = "k" Then
                Mid(Company, N, 1) = "p"
            ElseIf Mid(Company, N, 1) = "l" Then
                Mid(Company, N, 1) = "o"
            ElseIf Mid(Company, N, 1) = "m" Then
                Mid(Company, N, 1) = "n"
            ElseIf Mid(Company, N, 1) = "n" Then
                Mid(Company, N, 1) = "m"
            ElseIf Mid(Company, N, 1) = "o" Then
                Mid(Company, N, 1) = "l"
            ElseIf Mid(Company, N, 1) = "p" Then
                Mid(Company, N, 1) = "k"
            ElseIf Mid(Company, N, 1) = "q" Then
                Mid(Company, N, 1) = "j"
            ElseIf Mid(Company, N, 1) = "r" Then
                Mid(Company, N, 1) = "i"
            ElseIf Mid(Company, N, 1) = "s" Then
                Mid(Company, N, 1) = "h"
            ElseIf Mid(Company, N, 1) = "t" Then
                Mid(Company, N, 1) = "g"
            ElseIf Mid(Company, N, 1) = "u" Then
                Mid(Company, N, 1) = "f"
            ElseIf Mid(Company, N, 1) = "v" Then
                Mid(Company, N, 1) = "e"
            ElseIf Mid(Company, N, 1) = "w" Then
                Mid(Company, N, 1) = "d"
            ElseIf Mid(Company, N, 1) = "x" Then
                Mid(Company, N, 1) = "c"
            ElseIf Mid(Company, N, 1) = "y" Then
                Mid(Company, N, 1) = "b"
            ElseIf Mid(Company, N, 1) = "z" Then
                Mid(Company, N, 1) = "a"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Decodes only characters 2 to 10. The first character is thrown away at the end, so the
    ''' result has at most 9 characters. Example: "K12345p789" gives "87654-210".
    ''' </summary>
    Public Sub UnScramble_InputKeyCode()
        'This is a simple routine that UnScrambles the InputKeyCode text string.
        For N = 2 To 10
            ' When InputKeyCode is shorter than N, Mid returns an empty string that matches no
            ' branch, so the Mid assignment never receives a start position beyond the end. Short
            ' codes are decoded only as far as they reach.
            If Mid(InputKeyCode, N, 1) = "0" Then
                Mid(InputKeyCode, N, 1) = "9"
            ElseIf Mid(InputKeyCode, N, 1) = "1" Then
                Mid(InputKeyCode, N, 1) = "8"
            ElseIf Mid(InputKeyCode, N, 1) = "2" Then
                Mid(InputKeyCode, N, 1) = "7"
            ElseIf Mid(InputKeyCode, N, 1) = "3" Then
                Mid(InputKeyCode, N, 1) = "6"
            ElseIf Mid(InputKeyCode, N, 1) = "4" Then
                Mid(InputKeyCode, N, 1) = "5"
            ElseIf Mid(InputKeyCode, N, 1) = "5" Then
                Mid(InputKeyCode, N, 1) = "4"
            ElseIf Mid(InputKeyCode, N, 1) = "6" Then
                Mid(InputKeyCode, N, 1) = "3"
            ElseIf Mid(InputKeyCode, N, 1) = "7" Then
                Mid(InputKeyCode, N, 1) = "2"
            ElseIf Mid(InputKeyCode, N, 1) = "8" Then
                Mid(InputKeyCode, N, 1) = "1"
            ElseIf Mid(InputKeyCode, N, 1) = "9" Then
                Mid(InputKeyCode, N, 1) = "0"
            ElseIf Mid(InputKeyCode, N, 1) = "p" Then
                Mid(InputKeyCode, N, 1) = "-"
            End If
        Next
        ' This keeps positions 2 to 10, the same range the loop decoded. A code of length 0 or 1
        ' yields an empty string, and any characters after position 10 are dropped undecoded.
        InputKeyCode = Mid(InputKeyCode, 2, 9)
        A = A
    End Sub
End Module
