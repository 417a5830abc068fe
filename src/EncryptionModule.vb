''' <summary>
''' Disguises text by swapping characters one for one, and turns disguised text back. EncryptString
''' walks the input one character at a time, looks each character up in a fixed If/ElseIf table of
''' letters, digits and punctuation, and appends the paired character to the result. DecryptString
''' follows the same steps with a second table in which most entries pair a substituted character
''' with the one it replaced, so feeding EncryptString output into it gives back the original text.
''' Neither function keeps state between calls, so they can be called in any order and any number of
''' times. Characters that no branch lists are copied through unchanged, so the output always has as
''' many characters as the input.
''' </summary>
Module EncryptionModule

    '/// ########################################################################
    '/// Encrypt a String
    '/// ########################################################################
    Public Function EncryptString(ByVal InString As String) As String

        ' Zero-based index of the character being translated on this pass, running from 0 up to
        ' InString.Length - 1.
        Dim Counter As Integer
        ' Holds a fresh copy of the whole input, then only the character at Counter, then that
        ' character's replacement.
        Dim IterationString As String
        ' Collects the translated characters in the same order as the input.
        Dim ReturnString As String

        ' Starting empty means a zero-length input returns an empty string, because the loop below
        ' never runs.
        ReturnString = ""

        ' For an empty input the range 0 To -1 has no values, so the body is skipped. A Nothing
        ' input throws NullReferenceException here on .Length, before any work is done.
        For Counter = 0 To InString.Length - 1

            ' String.Remove returns a new string, so InString is never changed and every pass
            ' starts again from the full text. At index 0, Remove(1, Length - 1) keeps only the
            ' first character, and for a one-character input this is Remove(1, 0), which removes
            ' nothing. At the last index, Remove(0, Length - 1) keeps only the final character.
            IterationString = InString

            'Remove all characters except the ith character
            If Counter = 0 Then

                'Handle initial length case
                IterationString = IterationString.Remove(1, IterationString.Length - 1)

            ElseIf Counter = InString.Length - 1 Then

                'Handle final length case
                IterationString = IterationString.Remove(0, IterationString.Length - 1)

            Else

                'Handle continuous length case
                IterationString = IterationString.Remove(0, Counter)
                ' Worked example for "abc" at Counter 1: Remove(0, 1) leaves "bc", and Remove(1,
                ' 1) then leaves "b", the character at index 1.
                IterationString = IterationString.Remove(1, IterationString.Length - 1)

            End If

            'At this point, IterationString contains only the ith character
            'Translate the ith character into another unique character according to a key
            If IterationString = "a" Then

                ' Only the first matching branch runs, so each character is translated exactly
                ' once. For example, "a" becomes "t" and is not matched again by the "t" branch
                ' further down. EncryptString("ab") therefore gives "tG".
                IterationString = "t"

            ElseIf IterationString = "b" Then

                IterationString = "G"

            ElseIf IterationString = "c" Then

                IterationString = "A"

            ElseIf IterationString = "d" Then

                IterationString = "4"

            ElseIf IterationString = "e" Then

                IterationString = "S"

            ElseIf IterationString = "f" Then

                IterationString = "!"

            ElseIf IterationString = "g" Then

                IterationString = "x"

            ElseIf IterationString = "h" Then

                IterationString = "&"

            ElseIf IterationString = "i" Then

                IterationString = "T"

            ElseIf IterationString = "j" Then

                IterationString = "s"

            ElseIf IterationString = "k" Then

                IterationString = "j"

            ElseIf IterationString = "l" Then

                IterationString = "H"
            ElseIf IterationString = "m" Then

                IterationString = "g"

            ElseIf IterationString = "n" Then

                IterationString = "*"

            ElseIf IterationString = "o" Then

                IterationString = "u"

            ElseIf IterationString = "p" Then

                IterationString = "£"

            ElseIf IterationString = "q" Then

                IterationString = "\"

            ElseIf IterationString = "r" Then

                IterationString = "h"

            ElseIf IterationString = "s" Then

                IterationString = "q"

            ElseIf IterationString = "t" Then

                IterationString = "I"

            ElseIf IterationString = "u" Then

                IterationString = "U"

            ElseIf IterationString = "v" Then

                IterationString = "6"

            ElseIf IterationString = "w" Then

                IterationString = "y"

            ElseIf IterationString = "x" Then

                IterationString = "V"

            ElseIf IterationString = "y" Then

                IterationString = "r"

            ElseIf IterationString = "z" Then

                IterationString = "J"

            ElseIf IterationString = "A" Then

                ' An input "A" becomes a space, while an input space is handled later and becomes
                ' "?". Both substitutions compare only the character taken from the input, so one
                ' never feeds into the other.
                IterationString = " "

            ElseIf IterationString = "B" Then

                IterationString = "k"

            ElseIf IterationString = "C" Then

                IterationString = "K"

            ElseIf IterationString = "D" Then

                IterationString = "v"

            ElseIf IterationString = "E" Then

                IterationString = "W"

            ElseIf IterationString = "F" Then

                IterationString = "z"

            ElseIf IterationString = "G" Then

                IterationString = "w"

            ElseIf IterationString = "H" Then

                IterationString = "X"

            ElseIf IterationString = "I" Then

                IterationString = "i"

            ElseIf IterationString = "J" Then

                IterationString = "L"

            ElseIf IterationString = "K" Then

                IterationString = "l"

            ElseIf IterationString = "L" Then

                IterationString = "B"

            ElseIf IterationString = "M" Then

                IterationString = "$"

            ElseIf IterationString = "N" Then

                IterationString = "0"

            ElseIf IterationString = "O" Then

                IterationString = "3"

            ElseIf IterationString = "P" Then

                IterationString = "8"

            ElseIf IterationString = "Q" Then

                IterationString = "m"

            ElseIf IterationString = "R" Then

                IterationString = "f"

            ElseIf IterationString = "S" Then

                IterationString = "^"

            ElseIf IterationString = "T" Then

                IterationString = "+"

            ElseIf IterationString = "U" Then

                IterationString = "7"

            ElseIf IterationString = "V" Then

                IterationString = "~"

            ElseIf IterationString = "W" Then

                IterationString = "c"

            ElseIf IterationString = "X" Then

                IterationString = "/"

            ElseIf IterationString = "Y" Then

                ' The character matched here is a typographic closing quote, not the plain
                ' apostrophe. The plain apostrophe has no branch in this table and is copied
                ' unchanged.
                IterationString = "’"

            ElseIf IterationString = "Z" Then

                IterationString = "E"

            ElseIf IterationString = "0" Then

                IterationString = ">"

            ElseIf IterationString = "1" Then

                IterationString = "Q"

            ElseIf IterationString = "2" Then

                IterationString = "#"

            ElseIf IterationString = "3" Then

                IterationString = "F"

            ElseIf IterationString = "4" Then

                IterationString = "9"

            ElseIf IterationString = "5" Then

                IterationString = "b"

            ElseIf IterationString = "6" Then

                IterationString = "<"

            ElseIf IterationString = "7" Then

                IterationString = "."

            ElseIf IterationString = "8" Then

                IterationString = "d"

            ElseIf IterationString = "9" Then

                IterationString = ","

            ElseIf IterationString = "!" Then

                IterationString = "1"

            ElseIf IterationString = " " Then

                ' A space in the input comes out as "?". In DecryptString, "?" is paired back with
                ' a space.
                IterationString = "?"

            ElseIf IterationString = "£" Then

                IterationString = "%"

            ElseIf IterationString = "$" Then

                IterationString = ")"

            ElseIf IterationString = "%" Then

                IterationString = "-"

            ElseIf IterationString = "^" Then

                IterationString = "o"

            ElseIf IterationString = "&" Then

                IterationString = "_"

            ElseIf IterationString = "*" Then

                IterationString = "e"

            ElseIf IterationString = "(" Then

                IterationString = "Z"

            ElseIf IterationString = ")" Then

                IterationString = "Y"

            ElseIf IterationString = "_" Then

                IterationString = "P"

            ElseIf IterationString = "-" Then

                IterationString = "2"

            ElseIf IterationString = "+" Then

                IterationString = "C"

            ElseIf IterationString = "=" Then

                IterationString = "6"

            ElseIf IterationString = "{" Then

                IterationString = "p"

            ElseIf IterationString = "[" Then

                IterationString = "("

            ElseIf IterationString = "}" Then

                IterationString = "D"

            ElseIf IterationString = "]" Then

                IterationString = ";"

            ElseIf IterationString = ":" Then

                IterationString = "n"

            ElseIf IterationString = ";" Then

                IterationString = "|"

            ElseIf IterationString = "@" Then

                IterationString = "N"

            ElseIf IterationString = "‘" Then

                ' This branch matches a typographic opening quote, which is a different character
                ' from the plain apostrophe.
                IterationString = "{"

            ElseIf IterationString = "~" Then

                IterationString = "@"

            ElseIf IterationString = "#" Then

                IterationString = "["

            ElseIf IterationString = "<" Then

                IterationString = "M"

            ElseIf IterationString = "," Then

                IterationString = ":"

            ElseIf IterationString = ">" Then

                IterationString = "}"

            ElseIf IterationString = "." Then

                IterationString = "a"

            ElseIf IterationString = "?" Then

                IterationString = "]"

            ElseIf IterationString = "/" Then

                IterationString = "R"

            ElseIf IterationString = "|" Then

                IterationString = "="

            ElseIf IterationString = "\" Then

                ' This is the final branch and there is no Else after it. Any character not named
                ' in the chain, such as a tab or an accented letter, keeps its original value and
                ' is appended as it is.
                IterationString = "O"

            End If

            ' Each pass appends exactly one character, either the replacement or the unchanged
            ' original. The result therefore keeps the input's length and order.
            ReturnString = ReturnString + IterationString

        Next

        ' The result is the complete translated text, or an empty string when the input was empty.
        Return ReturnString

    End Function

    '/// ########################################################################
    '/// Decrypt a String
    '/// ########################################################################
    Public Function DecryptString(ByVal InString As String) As String

        ' Zero-based index of the character being translated, with the same range and meaning as
        ' in EncryptString.
        Dim Counter As Integer
        ' Holds a copy of the input, then the single character at Counter, then the character it
        ' is translated to.
        Dim IterationString As String
        ' Collects the translated characters in input order.
        Dim ReturnString As String

        ' An empty input leaves this value as the result, because the loop body never runs.
        ReturnString = ""

        ' As in EncryptString, an empty input skips the loop, and a Nothing input throws
        ' NullReferenceException on .Length.
        For Counter = 0 To InString.Length - 1

            ' Each pass reloads the full input because Remove below returns a new trimmed string
            ' and leaves InString as it was.
            IterationString = InString

            'Remove all characters except the ith character
            If Counter = 0 Then

                'Handle initial length case
                IterationString = IterationString.Remove(1, IterationString.Length - 1)

            ElseIf Counter = InString.Length - 1 Then

                'Handle final length case
                IterationString = IterationString.Remove(0, IterationString.Length - 1)

            Else

                'Handle continuous length case
                IterationString = IterationString.Remove(0, Counter)
                ' Worked example for "xyz" at Counter 1: Remove(0, 1) gives "yz", and Remove(1, 1)
                ' gives "y". For a one-character input the Counter = 0 branch applies and
                ' Remove(1, 0) leaves it whole.
                IterationString = IterationString.Remove(1, IterationString.Length - 1)

            End If

            'At this point, IterationString contains only the ith character
            'Translate the ith character into another unique character according to a key
            If IterationString = "t" Then

                ' This is the counterpart of the "a" to "t" entry in EncryptString. Only the first
                ' matching branch runs, so DecryptString("tG") gives "ab", and the "a" produced
                ' here is not matched again by the later "a" branch.
                IterationString = "a"

            ElseIf IterationString = "G" Then

                IterationString = "b"

            ElseIf IterationString = "A" Then

                IterationString = "c"

            ElseIf IterationString = "4" Then

                IterationString = "d"

            ElseIf IterationString = "S" Then

                IterationString = "e"

            ElseIf IterationString = "!" Then

                IterationString = "f"

            ElseIf IterationString = "x" Then

                IterationString = "g"

            ElseIf IterationString = "&" Then

                IterationString = "h"

            ElseIf IterationString = "T" Then

                IterationString = "i"

            ElseIf IterationString = "s" Then

                IterationString = "j"

            ElseIf IterationString = "j" Then

                IterationString = "k"

            ElseIf IterationString = "H" Then

                IterationString = "l"

            ElseIf IterationString = "g" Then

                IterationString = "m"

            ElseIf IterationString = "*" Then

                IterationString = "n"

            ElseIf IterationString = "u" Then

                IterationString = "o"

            ElseIf IterationString = "£" Then

                IterationString = "p"

            ElseIf IterationString = "\" Then

                IterationString = "q"

            ElseIf IterationString = "h" Then

                IterationString = "r"

            ElseIf IterationString = "q" Then

                IterationString = "s"

            ElseIf IterationString = "I" Then

                IterationString = "t"

            ElseIf IterationString = "U" Then

                IterationString = "u"

            ElseIf IterationString = "6" Then

                IterationString = "v"

            ElseIf IterationString = "y" Then

                IterationString = "w"

            ElseIf IterationString = "V" Then

                IterationString = "x"

            ElseIf IterationString = "r" Then

                IterationString = "y"

            ElseIf IterationString = "J" Then

                IterationString = "z"

            ElseIf IterationString = " " Then

                ' A space in disguised text was produced from "A" by EncryptString, so it is
                ' turned back into "A" here.
                IterationString = "A"

            ElseIf IterationString = "k" Then

                IterationString = "B"

            ElseIf IterationString = "K" Then

                IterationString = "C"

            ElseIf IterationString = "v" Then

                IterationString = "D"

            ElseIf IterationString = "W" Then

                IterationString = "E"

            ElseIf IterationString = "z" Then

                IterationString = "F"

            ElseIf IterationString = "w" Then

                IterationString = "G"

            ElseIf IterationString = "B" Then

                ' "B" and "L" swap with each other in both tables: EncryptString turns "L" into
                ' "B", and this branch turns "B" back into "L".
                IterationString = "L"

            ElseIf IterationString = "i" Then

                IterationString = "I"

            ElseIf IterationString = "L" Then

                IterationString = "J"

            ElseIf IterationString = "l" Then

                IterationString = "K"
            ElseIf IterationString = "X" Then

                IterationString = "H"

            ElseIf IterationString = "$" Then

                IterationString = "M"

            ElseIf IterationString = "0" Then

                IterationString = "N"

            ElseIf IterationString = "3" Then

                IterationString = "O"

            ElseIf IterationString = "8" Then

                IterationString = "P"

            ElseIf IterationString = "m" Then

                IterationString = "Q"

            ElseIf IterationString = "f" Then

                IterationString = "R"

            ElseIf IterationString = "^" Then

                IterationString = "S"

            ElseIf IterationString = "+" Then

                IterationString = "T"

            ElseIf IterationString = "7" Then

                IterationString = "U"

            ElseIf IterationString = "~" Then

                IterationString = "V"

            ElseIf IterationString = "c" Then

                IterationString = "W"

            ElseIf IterationString = "/" Then

                IterationString = "X"

            ElseIf IterationString = "’" Then

                IterationString = "Y"

            ElseIf IterationString = "E" Then

                IterationString = "Z"

            ElseIf IterationString = ">" Then

                IterationString = "0"

            ElseIf IterationString = "Q" Then

                IterationString = "1"

            ElseIf IterationString = "#" Then

                IterationString = "2"

            ElseIf IterationString = "F" Then

                IterationString = "3"

            ElseIf IterationString = "9" Then

                IterationString = "4"

            ElseIf IterationString = "b" Then

                IterationString = "5"

            ElseIf IterationString = "<" Then

                IterationString = "6"

            ElseIf IterationString = "." Then

                IterationString = "7"

            ElseIf IterationString = "d" Then

                IterationString = "8"

            ElseIf IterationString = "," Then

                IterationString = "9"

            ElseIf IterationString = "1" Then

                IterationString = "!"

            ElseIf IterationString = "?" Then

                ' Turns "?" back into a space, which is the counterpart of the space to "?" entry
                ' in EncryptString.
                IterationString = " "

            ElseIf IterationString = "%" Then

                IterationString = "£"

            ElseIf IterationString = ")" Then

                IterationString = "$"

            ElseIf IterationString = "-" Then

                IterationString = "%"

            ElseIf IterationString = "o" Then

                IterationString = "^"

            ElseIf IterationString = "_" Then

                IterationString = "&"

            ElseIf IterationString = "e" Then

                IterationString = "*"

            ElseIf IterationString = "Z" Then

                IterationString = "("

            ElseIf IterationString = "Y" Then

                IterationString = ")"

            ElseIf IterationString = "P" Then

                IterationString = "_"

            ElseIf IterationString = "2" Then

                IterationString = "-"

            ElseIf IterationString = "C" Then

                IterationString = "+"

            ElseIf IterationString = "6" Then

                IterationString = "="

            ElseIf IterationString = "p" Then

                IterationString = "{"

            ElseIf IterationString = "(" Then

                IterationString = "["

            ElseIf IterationString = "D" Then

                IterationString = "}"

            ElseIf IterationString = ";" Then

                IterationString = "]"

            ElseIf IterationString = "n" Then

                IterationString = ":"

            ElseIf IterationString = "|" Then

                IterationString = ";"

            ElseIf IterationString = "N" Then

                IterationString = "@"

            ElseIf IterationString = "{" Then

                ' The value written here is the plain apostrophe, so the result of this branch
                ' depends on the exact character inside these quotes.
                IterationString = "'"

            ElseIf IterationString = "@" Then

                IterationString = "~"

            ElseIf IterationString = "[" Then

                IterationString = "#"

            ElseIf IterationString = "M" Then

                IterationString = "<"

            ElseIf IterationString = ":" Then

                IterationString = ","

            ElseIf IterationString = "}" Then

                IterationString = ">"

            ElseIf IterationString = "a" Then

                IterationString = "."

            ElseIf IterationString = "]" Then

                IterationString = "?"

            ElseIf IterationString = "R" Then

                IterationString = "/"

            ElseIf IterationString = "=" Then

                IterationString = "|"

            ElseIf IterationString = "O" Then

                ' This is the last branch, with no Else. Characters not named in this table are
                ' appended unchanged, in the same way EncryptString copies its unlisted
                ' characters.
                IterationString = "\"

            End If

            ' Appends exactly one character per pass, so the decrypted text has the same length as
            ' the disguised text.
            ReturnString = ReturnString + IterationString

        Next

        ' Returns the translated text, or an empty string for an empty input.
        Return ReturnString

    End Function

End Module
