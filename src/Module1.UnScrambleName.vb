' Rewrites the module-level string Namee in place by mirroring each ASCII letter across the
' alphabet (A↔Z, B↔Y and so on, with lowercase handled separately) and turning the digit "5" into
' a space. The routine takes no arguments and returns nothing, so callers must set Namee before
' calling it and read the result back from Namee afterwards. Every character that is not an ASCII
' letter and not "5" is left untouched, and the string keeps its length.
Partial Module Module1
    ''' <summary>
    ''' Applying the letter mapping twice gives back the original letters, but a space produced from
    ''' "5" is not turned back into "5". For example, "Bob5" becomes "Yly ".
    ''' </summary>
    Public Sub UnScramble_InputNamee()
        Dim position As Integer
        ' An empty Namee has Len 0, so the loop body never runs and Namee stays empty. Positions
        ' are 1-based, as Mid expects.
        For position = 1 To Len(Namee)
            ' The branches must stay an ElseIf chain. With separate If statements, a character
            ' rewritten by one branch would be tested again by later ones, so "A" would become "Z"
            ' and then be turned back into "A".
            If Mid(Namee, position, 1) = "A" Then
                ' The Mid statement replaces exactly one character at this position. Namee is then
                ' assigned a string of the same length, so the loop bound stays valid.
                Mid(Namee, position, 1) = "Z"
            ElseIf Mid(Namee, position, 1) = "B" Then
                Mid(Namee, position, 1) = "Y"
            ElseIf Mid(Namee, position, 1) = "C" Then
                Mid(Namee, position, 1) = "X"
            ElseIf Mid(Namee, position, 1) = "D" Then
                Mid(Namee, position, 1) = "W"
            ElseIf Mid(Namee, position, 1) = "E" Then
                Mid(Namee, position, 1) = "V"
            ElseIf Mid(Namee, position, 1) = "F" Then
                Mid(Namee, position, 1) = "U"
            ElseIf Mid(Namee, position, 1) = "G" Then
                Mid(Namee, position, 1) = "T"
            ElseIf Mid(Namee, position, 1) = "H" Then
                Mid(Namee, position, 1) = "S"
            ElseIf Mid(Namee, position, 1) = "I" Then
                Mid(Namee, position, 1) = "R"
            ElseIf Mid(Namee, position, 1) = "J" Then
                Mid(Namee, position, 1) = "Q"
            ElseIf Mid(Namee, position, 1) = "K" Then
                Mid(Namee, position, 1) = "P"
            ElseIf Mid(Namee, position, 1) = "L" Then
                Mid(Namee, position, 1) = "O"
            ElseIf Mid(Namee, position, 1) = "M" Then
                ' M and N are the middle pair. Each maps to the other, so every one of the 26
                ' uppercase letters has exactly one branch.
                Mid(Namee, position, 1) = "N"
            ElseIf Mid(Namee, position, 1) = "N" Then
                Mid(Namee, position, 1) = "M"
            ElseIf Mid(Namee, position, 1) = "O" Then
                Mid(Namee, position, 1) = "L"
            ElseIf Mid(Namee, position, 1) = "P" Then
                Mid(Namee, position, 1) = "K"
            ElseIf Mid(Namee, position, 1) = "Q" Then
                Mid(Namee, position, 1) = "J"
            ElseIf Mid(Namee, position, 1) = "R" Then
                Mid(Namee, position, 1) = "I"
            ElseIf Mid(Namee, position, 1) = "S" Then
                Mid(Namee, position, 1) = "H"
            ElseIf Mid(Namee, position, 1) = "T" Then
                Mid(Namee, position, 1) = "G"
            ElseIf Mid(Namee, position, 1) = "U" Then
                Mid(Namee, position, 1) = "F"
            ElseIf Mid(Namee, position, 1) = "V" Then
                Mid(Namee, position, 1) = "E"
            ElseIf Mid(Namee, position, 1) = "W" Then
                Mid(Namee, position, 1) = "D"
            ElseIf Mid(Namee, position, 1) = "X" Then
                Mid(Namee, position, 1) = "C"
            ElseIf Mid(Namee, position, 1) = "Y" Then
                Mid(Namee, position, 1) = "B"
            ElseIf Mid(Namee, position, 1) = "Z" Then
                Mid(Namee, position, 1) = "A"

            ElseIf Mid(Namee, position, 1) = "5" Then
                Mid(Namee, position, 1) = " "
            ElseIf Mid(Namee, position, 1) = "a" Then
                Mid(Namee, position, 1) = "z"
            ElseIf Mid(Namee, position, 1) = "b" Then
                Mid(Namee, position, 1) = "y"
            ElseIf Mid(Namee, position, 1) = "c" Then
                Mid(Namee, position, 1) = "x"
            ElseIf Mid(Namee, position, 1) = "d" Then
                Mid(Namee, position, 1) = "w"
            ElseIf Mid(Namee, position, 1) = "e" Then
                Mid(Namee, position, 1) = "v"
            ElseIf Mid(Namee, position, 1) = "f" Then
                Mid(Namee, position, 1) = "u"
            ElseIf Mid(Namee, position, 1) = "g" Then
                Mid(Namee, position, 1) = "t"
            ElseIf Mid(Namee, position, 1) = "h" Then
                Mid(Namee, position, 1) = "s"
            ElseIf Mid(Namee, position, 1) = "i" Then
                Mid(Namee, position, 1) = "r"
            ElseIf Mid(Namee, position, 1) = "j" Then
                Mid(Namee, position, 1) = "q"
            ElseIf Mid(Namee, position, 1) = "k" Then
                Mid(Namee, position, 1) = "p"
            ElseIf Mid(Namee, position, 1) = "l" Then
                Mid(Namee, position, 1) = "o"
            ElseIf Mid(Namee, position, 1) = "m" Then
                Mid(Namee, position, 1) = "n"
            ElseIf Mid(Namee, position, 1) = "n" Then
                Mid(Namee, position, 1) = "m"
            ElseIf Mid(Namee, position, 1) = "o" Then
                Mid(Namee, position, 1) = "l"
            ElseIf Mid(Namee, position, 1) = "p" Then
                Mid(Namee, position, 1) = "k"
            ElseIf Mid(Namee, position, 1) = "q" Then
                Mid(Namee, position, 1) = "j"
            ElseIf Mid(Namee, position, 1) = "r" Then
                Mid(Namee, position, 1) = "i"
            ElseIf Mid(Namee, position, 1) = "s" Then
                Mid(Namee, position, 1) = "h"
            ElseIf Mid(Namee, position, 1) = "t" Then
                Mid(Namee, position, 1) = "g"
            ElseIf Mid(Namee, position, 1) = "u" Then
                Mid(Namee, position, 1) = "f"
            ElseIf Mid(Namee, position, 1) = "v" Then
                Mid(Namee, position, 1) = "e"
            ElseIf Mid(Namee, position, 1) = "w" Then
                Mid(Namee, position, 1) = "d"
            ElseIf Mid(Namee, position, 1) = "x" Then
                Mid(Namee, position, 1) = "c"
            ElseIf Mid(Namee, position, 1) = "y" Then
                Mid(Namee, position, 1) = "b"
            ElseIf Mid(Namee, position, 1) = "z" Then
                ' Characters with no matching branch, such as other digits, punctuation or
                ' accented letters, fall through and keep their value.
                Mid(Namee, position, 1) = "a"
            End If
        Next position
    End Sub
End Module
