Partial Module Module1

    ''' <summary>
    ''' Builds KeyCode as three digits from the first three characters of Namee, a hyphen, then five
    ''' digits from the first five characters of Company. It reads the shared AppName, Namee and
    ''' Company variables and writes its result to the shared KeyCode, so those inputs must be set
    ''' before the call.
    ''' </summary>
    Sub MakeKeyCode()                                       'This is a macro that makes the password keycode

        ' For this app name the other routine does all the work, and nothing below runs.
        If AppName = "Cyvibex-Plus" Then
            MakeKeyCodeCyvibexPlus()                               'If the AppName is Cyvibex-Plus then run the Cyvibex-Plus keycode routine
        Else
            ' The seeds supply the digit for any position whose character is not a letter A to Z
            ' or a space, including positions past the end of a short name. For example, with a
            ' two-letter name the third digit stays "4".
            ScrambledKeyCodeChkString = "564"                       'give intial value
            ScrambledKeyCodeChkString2 = "83782"                    'give intial value

            ' Upper-casing lets lower-case letters give the same digits as capitals, because the
            ' tests below only compare against capital letters and space.
            ChkNamee = UCase(Namee)
            ChkNamee2 = UCase(Company)
            ' Only the first three characters of the name count. Mid returns an empty string past
            ' the end, which matches no test, so the seed digit is kept.
            For LetterPos As Integer = 1 To 3
                ' The Mid$ statement overwrites one character in place, so the string stays three
                ' digits long. The letters cycle through the digits 8, 9, 1 to 7 with a period of
                ' nine, so A, J and S all give "8". For "BOB SMITH" the digits are B=9, O=4, B=9,
                ' which gives "949".
                If Mid(ChkNamee, LetterPos, 1) = "A" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "8"
                If Mid(ChkNamee, LetterPos, 1) = "B" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "9"
                If Mid(ChkNamee, LetterPos, 1) = "C" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "1"
                If Mid(ChkNamee, LetterPos, 1) = "D" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "2"
                If Mid(ChkNamee, LetterPos, 1) = "E" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "3"
                If Mid(ChkNamee, LetterPos, 1) = "F" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "4"
                If Mid(ChkNamee, LetterPos, 1) = "G" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "5"
                If Mid(ChkNamee, LetterPos, 1) = "H" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "6"
                If Mid(ChkNamee, LetterPos, 1) = "I" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "7"
                If Mid(ChkNamee, LetterPos, 1) = "J" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "8"
                If Mid(ChkNamee, LetterPos, 1) = "K" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "9"
                If Mid(ChkNamee, LetterPos, 1) = "L" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "1"
                If Mid(ChkNamee, LetterPos, 1) = "M" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "2"
                If Mid(ChkNamee, LetterPos, 1) = "N" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "3"
                If Mid(ChkNamee, LetterPos, 1) = "O" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "4"
                If Mid(ChkNamee, LetterPos, 1) = "P" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "5"
                If Mid(ChkNamee, LetterPos, 1) = "Q" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "6"
                If Mid(ChkNamee, LetterPos, 1) = "R" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "7"
                If Mid(ChkNamee, LetterPos, 1) = "S" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "8"
                If Mid(ChkNamee, LetterPos, 1) = "T" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "9"
                If Mid(ChkNamee, LetterPos, 1) = "U" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "1"
                If Mid(ChkNamee, LetterPos, 1) = "V" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "2"
                If Mid(ChkNamee, LetterPos, 1) = "W" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "3"
                If Mid(ChkNamee, LetterPos, 1) = "X" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "4"
                If Mid(ChkNamee, LetterPos, 1) = "Y" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "5"
                If Mid(ChkNamee, LetterPos, 1) = "Z" Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "6"
                If Mid(ChkNamee, LetterPos, 1) = " " Then Mid$(ScrambledKeyCodeChkString, LetterPos, 1) = "7"

            Next

            ' The same letter-to-digit table is applied to the first five characters of the
            ' company. For "ACME" positions one to four become 8, 1, 2 and 3, and the fifth keeps
            ' the seed "2", giving "81232".
            For LetterPos2 As Integer = 1 To 5
                If Mid(ChkNamee2, LetterPos2, 1) = "A" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "8"
                If Mid(ChkNamee2, LetterPos2, 1) = "B" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "9"
                If Mid(ChkNamee2, LetterPos2, 1) = "C" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "1"
                If Mid(ChkNamee2, LetterPos2, 1) = "D" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "2"
                If Mid(ChkNamee2, LetterPos2, 1) = "E" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "3"
                If Mid(ChkNamee2, LetterPos2, 1) = "F" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "4"
                If Mid(ChkNamee2, LetterPos2, 1) = "G" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "5"
                If Mid(ChkNamee2, LetterPos2, 1) = "H" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "6"
                If Mid(ChkNamee2, LetterPos2, 1) = "I" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "7"
                If Mid(ChkNamee2, LetterPos2, 1) = "J" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "8"
                If Mid(ChkNamee2, LetterPos2, 1) = "K" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "9"
                If Mid(ChkNamee2, LetterPos2, 1) = "L" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "1"
                If Mid(ChkNamee2, LetterPos2, 1) = "M" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "2"
                If Mid(ChkNamee2, LetterPos2, 1) = "N" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "3"
                If Mid(ChkNamee2, LetterPos2, 1) = "O" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "4"
                If Mid(ChkNamee2, LetterPos2, 1) = "P" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "5"
                If Mid(ChkNamee2, LetterPos2, 1) = "Q" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "6"
                If Mid(ChkNamee2, LetterPos2, 1) = "R" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "7"
                If Mid(ChkNamee2, LetterPos2, 1) = "S" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "8"
                If Mid(ChkNamee2, LetterPos2, 1) = "T" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "9"
                If Mid(ChkNamee2, LetterPos2, 1) = "U" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "1"
                If Mid(ChkNamee2, LetterPos2, 1) = "V" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "2"
                If Mid(ChkNamee2, LetterPos2, 1) = "W" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "3"
                If Mid(ChkNamee2, LetterPos2, 1) = "X" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "4"
                If Mid(ChkNamee2, LetterPos2, 1) = "Y" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "5"
                If Mid(ChkNamee2, LetterPos2, 1) = "Z" Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "6"
                ' A company name of fewer than five characters leaves its trailing seed digits
                ' unchanged, so an empty company yields "83782".
                If Mid(ChkNamee2, LetterPos2, 1) = " " Then Mid$(ScrambledKeyCodeChkString2, LetterPos2, 1) = "7"

            Next
            ScrambledKeyCodeChkString = Trim(ScrambledKeyCodeChkString)
            ' Both strings still have their seeded lengths of three and five, so these Mid calls
            ' take them whole. With the examples above, KeyCode becomes "949-81232".
            KeyCode = Mid(ScrambledKeyCodeChkString, 1, 3) & "-" & _
                      Mid(ScrambledKeyCodeChkString2, 1, 5)             'add the first 5 letter of Companyname to the keycode
        End If

    End Sub
End Module
