' Replaces each letter of the module-level string Namee, in place, with its mirror in the alphabet
' (A with Z, B with Y, and so on, keeping case) and each space with "5". Every other character is
' left as it is. Scramble_InputNamee reads and writes Namee directly, so any code that reads Namee
' after the call sees the scrambled text.
Partial Module Module1

    ''' <summary>
    ''' Takes no arguments and returns nothing; its result is the rewritten Namee. For example, "Ab
    ''' c" becomes "Zy5x". Running it twice restores the letters, because each pair swaps both ways.
    ''' A space that became "5" stays "5", since no branch maps "5" back.
    ''' </summary>
    Sub Scramble_InputNamee()
        Dim Start As Integer
        Start = 1
        ' Mid positions are 1-based, so the loop runs from 1 through the last character. For an
        ' empty Namee, Len returns 0 and the body never runs. The Mid statement replaces one
        ' character with one character, so the length stays the same throughout the loop.
        For Position As Integer = Start To Len(Namee) Step 1
            ' The branches must stay a single ElseIf chain. With separate If blocks, an "A" turned
            ' into "Z" here would be caught again by the "Z" test below and turned back into "A".
            ' The chain stops at the first match, so at most one replacement happens per position.
            If Mid(Namee, Position, 1) = "A" Then
                Mid(Namee, Position, 1) = "Z"
            ElseIf Mid(Namee, Position, 1) = "B" Then
                Mid(Namee, Position, 1) = "Y"
            ElseIf Mid(Namee, Position, 1) = "C" Then
                Mid(Namee, Position, 1) = "X"
            ElseIf Mid(Namee, Position, 1) = "D" Then
                Mid(Namee, Position, 1) = "W"
            ElseIf Mid(Namee, Position, 1) = "E" Then
                Mid(Namee, Position, 1) = "V"
            ElseIf Mid(Namee, Position, 1) = "F" Then
                Mid(Namee, Position, 1) = "U"
            ElseIf Mid(Namee, Position, 1) = "G" Then
                Mid(Namee, Position, 1) = "T"
            ElseIf Mid(Namee, Position, 1) = "H" Then
                Mid(Namee, Position, 1) = "S"
            ElseIf Mid(Namee, Position, 1) = "I" Then
                Mid(Namee, Position, 1) = "R"
            ElseIf Mid(Namee, Position, 1) = "J" Then
                Mid(Namee, Position, 1) = "Q"
            ElseIf Mid(Namee, Position, 1) = "K" Then
                Mid(Namee, Position, 1) = "P"
            ElseIf Mid(Namee, Position, 1) = "L" Then
                Mid(Namee, Position, 1) = "O"
            ElseIf Mid(Namee, Position, 1) = "M" Then
                Mid(Namee, Position, 1) = "N"
            ElseIf Mid(Namee, Position, 1) = "N" Then
                Mid(Namee, Position, 1) = "M"
            ElseIf Mid(Namee, Position, 1) = "O" Then
                Mid(Namee, Position, 1) = "L"
            ElseIf Mid(Namee, Position, 1) = "P" Then
                Mid(Namee, Position, 1) = "K"
            ElseIf Mid(Namee, Position, 1) = "Q" Then
                Mid(Namee, Position, 1) = "J"
            ElseIf Mid(Namee, Position, 1) = "R" Then
                Mid(Namee, Position, 1) = "I"
            ElseIf Mid(Namee, Position, 1) = "S" Then
                Mid(Namee, Position, 1) = "H"
            ElseIf Mid(Namee, Position, 1) = "T" Then
                Mid(Namee, Position, 1) = "G"
            ElseIf Mid(Namee, Position, 1) = "U" Then
                Mid(Namee, Position, 1) = "F"
            ElseIf Mid(Namee, Position, 1) = "V" Then
                Mid(Namee, Position, 1) = "E"
            ElseIf Mid(Namee, Position, 1) = "W" Then
                Mid(Namee, Position, 1) = "D"
            ElseIf Mid(Namee, Position, 1) = "X" Then
                Mid(Namee, Position, 1) = "C"
            ElseIf Mid(Namee, Position, 1) = "Y" Then
                Mid(Namee, Position, 1) = "B"
            ElseIf Mid(Namee, Position, 1) = "Z" Then
                Mid(Namee, Position, 1) = "A"
            ElseIf Mid(Namee, Position, 1) = " " Then
                Mid(Namee, Position, 1) = "5"
            ElseIf Mid(Namee, Position, 1) = "a" Then
                Mid(Namee, Position, 1) = "z"
            ElseIf Mid(Namee, Position, 1) = "b" Then
                Mid(Namee, Position, 1) = "y"
            ElseIf Mid(Namee, Position, 1) = "c" Then
                Mid(Namee, Position, 1) = "x"
            ElseIf Mid(Namee, Position, 1) = "d" Then
                Mid(Namee, Position, 1) = "w"
            ElseIf Mid(Namee, Position, 1) = "e" Then
                Mid(Namee, Position, 1) = "v"
            ElseIf Mid(Namee, Position, 1) = "f" Then
                Mid(Namee, Position, 1) = "u"
            ElseIf Mid(Namee, Position, 1) = "g" Then
                Mid(Namee, Position, 1) = "t"
            ElseIf Mid(Namee, Position, 1) = "h" Then
                Mid(Namee, Position, 1) = "s"
            ElseIf Mid(Namee, Position, 1) = "i" Then
                Mid(Namee, Position, 1) = "r"
            ElseIf Mid(Namee, Position, 1) = "j" Then
                Mid(Namee, Position, 1) = "q"
            ElseIf Mid(Namee, Position, 1) = "k" Then
                Mid(Namee, Position, 1) = "p"
            ElseIf Mid(Namee, Position, 1) = "l" Then
                Mid(Namee, Position, 1) = "o"
            ElseIf Mid(Namee, Position, 1) = "m" Then
                Mid(Namee, Position, 1) = "n"
            ElseIf Mid(Namee, Position, 1) = "n" Then
                Mid(Namee, Position, 1) = "m"
            ElseIf Mid(Namee, Position, 1) = "o" Then
                Mid(Namee, Position, 1) = "l"
            ElseIf Mid(Namee, Position, 1) = "p" Then
                Mid(Namee, Position, 1) = "k"
            ElseIf Mid(Namee, Position, 1) = "q" Then
                Mid(Namee, Position, 1) = "j"
            ElseIf Mid(Namee, Position, 1) = "r" Then
                Mid(Namee, Position, 1) = "i"
            ElseIf Mid(Namee, Position, 1) = "s" Then
                Mid(Namee, Position, 1) = "h"
            ElseIf Mid(Namee, Position, 1) = "t" Then
                Mid(Namee, Position, 1) = "g"
            ElseIf Mid(Namee, Position, 1) = "u" Then
                Mid(Namee, Position, 1) = "f"
            ElseIf Mid(Namee, Position, 1) = "v" Then
                Mid(Namee, Position, 1) = "e"
            ElseIf Mid(Namee, Position, 1) = "w" Then
                Mid(Namee, Position, 1) = "d"
            ElseIf Mid(Namee, Position, 1) = "x" Then
                Mid(Namee, Position, 1) = "c"
            ElseIf Mid(Namee, Position, 1) = "y" Then
                Mid(Namee, Position, 1) = "b"
            ElseIf Mid(Namee, Position, 1) = "z" Then
                Mid(Namee, Position, 1) = "a"
            End If
        Next Position
    End Sub

End Module
