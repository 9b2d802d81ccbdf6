' Rewrites the user name through a mirror substitution: each ASCII letter is swapped with the
' letter the same distance from the other end of the alphabet, keeping its case, and each digit
' becomes 9 minus itself. The result goes into the module-level variable A rather than being
' returned, so callers read A after the call. Every pair maps both ways, so running the routine on
' its own output restores the input, e.g. "Bob7" becomes "Yly2" and back.
Partial Module Module1
    Public Sub ScrambleUserName()
        ' A is overwritten with a fresh copy of UserName on each call, so any earlier result in A
        ' is lost; an empty UserName gives zero iterations and leaves A empty.
        A = UserName
        Dim d As Integer = 1
        ' Mid positions are 1-based, hence the start at 1. Len(A) is read once when the loop
        ' begins, which holds because each Mid assignment below replaces exactly one character and
        ' never changes the length.
        For pos As Integer = d To Len(A)
            ' Only one branch of the ElseIf chain runs per position, so a character just replaced
            ' (A to Z) is not matched again by the Z branch in the same pass. Comparison follows
            ' the file's Option Compare setting; under Text, a lowercase letter would match its
            ' uppercase branch first and come out uppercase.
            If Mid(A, pos, 1) = "A" Then
                ' Because .NET strings are immutable, the Mid statement gives A a new string and
                ' leaves UserName unchanged.
                Mid(A, pos, 1) = "Z"
            ElseIf Mid(A, pos, 1) = "B" Then
                Mid(A, pos, 1) = "Y"
            ElseIf Mid(A, pos, 1) = "C" Then
                Mid(A, pos, 1) = "X"
            ElseIf Mid(A, pos, 1) = "D" Then
                Mid(A, pos, 1) = "W"
            ElseIf Mid(A, pos, 1) = "E" Then
                Mid(A, pos, 1) = "V"
            ElseIf Mid(A, pos, 1) = "F" Then
                Mid(A, pos, 1) = "U"
            ElseIf Mid(A, pos, 1) = "G" Then
                Mid(A, pos, 1) = "T"
            ElseIf Mid(A, pos, 1) = "H" Then
                Mid(A, pos, 1) = "S"
            ElseIf Mid(A, pos, 1) = "I" Then
                Mid(A, pos, 1) = "R"
            ElseIf Mid(A, pos, 1) = "J" Then
                Mid(A, pos, 1) = "Q"
            ElseIf Mid(A, pos, 1) = "K" Then
                Mid(A, pos, 1) = "P"
            ElseIf Mid(A, pos, 1) = "L" Then
                Mid(A, pos, 1) = "O"
            ElseIf Mid(A, pos, 1) = "M" Then
                ' M and N are the middle pair. Each letter at alphabet position p becomes the
                ' letter at 27 minus p, e.g. C (3) becomes X (24).
                Mid(A, pos, 1) = "N"
            ElseIf Mid(A, pos, 1) = "N" Then
                Mid(A, pos, 1) = "M"
            ElseIf Mid(A, pos, 1) = "O" Then
                Mid(A, pos, 1) = "L"
            ElseIf Mid(A, pos, 1) = "P" Then
                Mid(A, pos, 1) = "K"
            ElseIf Mid(A, pos, 1) = "Q" Then
                Mid(A, pos, 1) = "J"
            ElseIf Mid(A, pos, 1) = "R" Then
                Mid(A, pos, 1) = "I"
            ElseIf Mid(A, pos, 1) = "S" Then
                Mid(A, pos, 1) = "H"
            ElseIf Mid(A, pos, 1) = "T" Then
                Mid(A, pos, 1) = "G"
            ElseIf Mid(A, pos, 1) = "U" Then
                Mid(A, pos, 1) = "F"
            ElseIf Mid(A, pos, 1) = "V" Then
                Mid(A, pos, 1) = "E"
            ElseIf Mid(A, pos, 1) = "W" Then
                Mid(A, pos, 1) = "D"
            ElseIf Mid(A, pos, 1) = "X" Then
                Mid(A, pos, 1) = "C"
            ElseIf Mid(A, pos, 1) = "Y" Then
                Mid(A, pos, 1) = "B"
            ElseIf Mid(A, pos, 1) = "Z" Then
                Mid(A, pos, 1) = "A"
            ElseIf Mid(A, pos, 1) = "a" Then
                Mid(A, pos, 1) = "z"
            ElseIf Mid(A, pos, 1) = "b" Then
                Mid(A, pos, 1) = "y"
            ElseIf Mid(A, pos, 1) = "c" Then
                Mid(A, pos, 1) = "x"
            ElseIf Mid(A, pos, 1) = "d" Then
                Mid(A, pos, 1) = "w"
            ElseIf Mid(A, pos, 1) = "e" Then
                Mid(A, pos, 1) = "v"
            ElseIf Mid(A, pos, 1) = "f" Then
                Mid(A, pos, 1) = "u"
            ElseIf Mid(A, pos, 1) = "g" Then
                Mid(A, pos, 1) = "t"
            ElseIf Mid(A, pos, 1) = "h" Then
                Mid(A, pos, 1) = "s"
            ElseIf Mid(A, pos, 1) = "i" Then
                Mid(A, pos, 1) = "r"
            ElseIf Mid(A, pos, 1) = "j" Then
                Mid(A, pos, 1) = "q"
            ElseIf Mid(A, pos, 1) = "k" Then
                Mid(A, pos, 1) = "p"
            ElseIf Mid(A, pos, 1) = "l" Then
                Mid(A, pos, 1) = "o"
            ElseIf Mid(A, pos, 1) = "m" Then
                Mid(A, pos, 1) = "n"
            ElseIf Mid(A, pos, 1) = "n" Then
                Mid(A, pos, 1) = "m"
            ElseIf Mid(A, pos, 1) = "o" Then
                Mid(A, pos, 1) = "l"
            ElseIf Mid(A, pos, 1) = "p" Then
                Mid(A, pos, 1) = "k"
            ElseIf Mid(A, pos, 1) = "q" Then
                Mid(A, pos, 1) = "j"
            ElseIf Mid(A, pos, 1) = "r" Then
                Mid(A, pos, 1) = "i"
            ElseIf Mid(A, pos, 1) = "s" Then
                Mid(A, pos, 1) = "h"
            ElseIf Mid(A, pos, 1) = "t" Then
                Mid(A, pos, 1) = "g"
            ElseIf Mid(A, pos, 1) = "u" Then
                Mid(A, pos, 1) = "f"
            ElseIf Mid(A, pos, 1) = "v" Then
                Mid(A, pos, 1) = "e"
            ElseIf Mid(A, pos, 1) = "w" Then
                Mid(A, pos, 1) = "d"
            ElseIf Mid(A, pos, 1) = "x" Then
                Mid(A, pos, 1) = "c"
            ElseIf Mid(A, pos, 1) = "y" Then
                Mid(A, pos, 1) = "b"
            ElseIf Mid(A, pos, 1) = "z" Then
                Mid(A, pos, 1) = "a"
            ElseIf Mid(A, pos, 1) = "0" Then
                Mid(A, pos, 1) = "9"
            ElseIf Mid(A, pos, 1) = "1" Then
                Mid(A, pos, 1) = "8"
            ElseIf Mid(A, pos, 1) = "2" Then
                Mid(A, pos, 1) = "7"
            ElseIf Mid(A, pos, 1) = "3" Then
                Mid(A, pos, 1) = "6"
            ElseIf Mid(A, pos, 1) = "4" Then
                Mid(A, pos, 1) = "5"
            ElseIf Mid(A, pos, 1) = "5" Then
                Mid(A, pos, 1) = "4"
            ElseIf Mid(A, pos, 1) = "6" Then
                Mid(A, pos, 1) = "3"
            ElseIf Mid(A, pos, 1) = "7" Then
                Mid(A, pos, 1) = "2"
            ElseIf Mid(A, pos, 1) = "8" Then
                Mid(A, pos, 1) = "1"
            ElseIf Mid(A, pos, 1) = "9" Then
                Mid(A, pos, 1) = "0"
            End If
        Next
    End Sub

End Module
