Option Explicit On


Imports Microsoft.Win32
Imports System
''' <summary>
''' Turns a string into an encoded form by looking up characters in a fixed table of three-character
''' codes, appending each code reversed, and putting a constant hexadecimal prefix in front of the
''' result. The class holds no state and has one shared function, so calls are independent and can
''' come in any order. When the encoded text comes out identical to the input, a marker string is
''' returned in place of a prefixed result.
''' </summary>
Public Class Registration
    ''' <summary>
    ''' Replaces each matched character with a fixed three-character code and reverses that code
    ''' before appending it.
    ''' </summary>
    Public Shared Function EncryptText(ByVal TextToEncrypt As String) As String
        ' Any runtime error just moves on to the next statement, so this function never throws
        ' to its caller.
        On Error Resume Next
        ' SingleCharacter is reused on every pass: it first holds the character read from the
        ' input, then the code the Select Case puts in its place, and that value is what gets
        ' appended.
        Dim SingleCharacter As String
        ' Counter is a 1-based character position for Mid; it starts at 0 only because the loop
        ' begins there and is raised before Mid is called.
        Dim Counter As Integer
        ' EncryptedString is never initialized; the & operator treats a Nothing string as empty,
        ' so the first append works without a starting value.
        Dim EncryptedString As String
        Dim NewText As String
        For Counter = 0 To Len(TextToEncrypt)
            Counter = Counter + 1
            ' Mid counts positions from 1 and returns an empty string when Counter is past the end
            ' of the text, so a position beyond the input appends nothing instead of raising an
            ' error.
            SingleCharacter = Mid(TextToEncrypt, Counter, 1)
            ' Matching is case-sensitive; a character with no case here passes through
            ' unchanged as a single character.
            Select Case SingleCharacter
                ' The table codes are stored forward but appended in reverse, so each character's
                ' contribution is its code read right to left: "b" maps to "rew" and adds "wer",
                ' while the symmetric "4a4" for "a" is added unchanged.
                Case "a"
                    SingleCharacter = "4a4"
                Case "b"
                    SingleCharacter = "rew"
                Case "c"
                    SingleCharacter = "qib"
                Case "d"
                    SingleCharacter = "7ma"
                Case "e"
                    SingleCharacter = "1mp"
                Case "f"
                    SingleCharacter = "pom"
                Case "g"
                    SingleCharacter = "4v9"
                Case "h"
                    SingleCharacter = "6uq"
                Case "i"
                    SingleCharacter = "cxz"
                Case "j"
                    SingleCharacter = "pm4"
                Case "k"
                    SingleCharacter = "88f"
                Case "l"
                    SingleCharacter = "2eq"
                Case "m"
                    SingleCharacter = "nbv"
                Case "n"
                    SingleCharacter = "twq"
                Case "o"
                    SingleCharacter = "5lp"
                Case "p"
                    SingleCharacter = "s31"
                Case "q"
                    SingleCharacter = "1%c"
                Case "r"
                    SingleCharacter = "w$w"
                Case "s"
                    SingleCharacter = "@a6"
                Case "t"
                    SingleCharacter = "&2!"
                Case "u"
                    SingleCharacter = "c=("
                Case "v"
                    SingleCharacter = "fvw"
                Case "w"
                    SingleCharacter = "0dp"
                Case "x"
                    SingleCharacter = "-$w"
                Case "y"
                    SingleCharacter = "&vn"
                Case "z"
                    SingleCharacter = "4*c"
                Case "1"
                    SingleCharacter = "@qa"
                Case "2"
                    SingleCharacter = "2em"
                Case "3"
                    SingleCharacter = "&.2"
                Case "4"
                    SingleCharacter = "!/w"
                Case "5"
                    SingleCharacter = "qp|"
                Case "6"
                    SingleCharacter = "|ml"
                Case "7"
                    SingleCharacter = "?'t"
                Case "8"
                    SingleCharacter = "^s>"
                Case "9"
                    SingleCharacter = "^s<"
                Case "0"
                    SingleCharacter = "&;c"
                Case "A"
                    SingleCharacter = ")c$"
                Case "B"
                    SingleCharacter = "t-g"
                Case "C"
                    SingleCharacter = "*|p"
                ' The table is case-sensitive, so "D" has its own code, separate from the one for
                ' "d".
                Case "D"
                    ' Chr(34) inserts a double quote, which a plain string literal cannot hold
                    ' without doubling it.
                    SingleCharacter = "r" & Chr(34) & "l"
                Case "E"
                    SingleCharacter = ":c>"
                Case "F"
                    SingleCharacter = "x@+"
                Case "G"
                    SingleCharacter = "av^"
                Case "H"
                    SingleCharacter = "h]e"
                Case "I"
                    SingleCharacter = "4ap"
                Case "J"
                    SingleCharacter = "1{="
                Case "K"
                    SingleCharacter = "vcw"
                Case "L"
                    SingleCharacter = "qwx"
                Case "M"
                    SingleCharacter = "!*."
                Case "N"
                    ' This code ends in a double quote, so after reversal the quote is the first
                    ' of the three characters appended for "N".
                    SingleCharacter = "wf" & Chr(34)
                Case "O"
                    SingleCharacter = "t.?"
                Case "P"
                    SingleCharacter = "8%<"
                Case "Q"
                    SingleCharacter = "a@:"
                Case "R"
                    SingleCharacter = "$&c"
                Case "S"
                    SingleCharacter = "ywn"
                Case "T"
                    SingleCharacter = "{sl"
                Case "U"
                    SingleCharacter = "m_%"
                Case "V"
                    SingleCharacter = "$}'"
                Case "W"
                    SingleCharacter = "4rd"
                Case "X"
                    SingleCharacter = "^mj"
                Case "Y"
                    SingleCharacter = "|%$"
                Case "Z"
                    SingleCharacter = "@>#"
                Case "!"
                    ' The double quote sits in the middle of this code, so reversal leaves it in
                    ' the middle: "!" contributes "[", then a quote, then "/".
                    SingleCharacter = "/" & Chr(34) & "["
                Case "@"
                    SingleCharacter = "c.f"
                Case "#"
                    SingleCharacter = "%bx"
                Case "$"
                    SingleCharacter = "va*"
                Case "%"
                    SingleCharacter = "q'&"
                Case "^"
                    SingleCharacter = "x;%"
                Case "&"
                    SingleCharacter = "e_f"
                Case "*"
                    SingleCharacter = "zsm"
                Case "("
                    SingleCharacter = "hr\"
                Case ")"
                    SingleCharacter = "]*d"
                Case "_"
                    SingleCharacter = "@f*"
                Case "-"
                    SingleCharacter = "s+c"
                Case "="
                    SingleCharacter = "d&|"
                Case "+"
                    SingleCharacter = "(#:"
                Case "["
                    SingleCharacter = "5lu"
                Case "]"
                    SingleCharacter = "bq'"
                Case "{"
                    SingleCharacter = "d{>"
                Case "}"
                    SingleCharacter = "+%c"
                Case ":"
                    SingleCharacter = "s:("
                Case ";"
                    SingleCharacter = "a(^"
                Case "'"
                    SingleCharacter = "1\6"
                ' This case matches a literal double-quote character in the input.
                Case Chr(34)
                    SingleCharacter = ".*s"
                Case ","
                    SingleCharacter = "&w?"
                Case "."
                    SingleCharacter = "gfq"
                Case "<"
                    SingleCharacter = "qw@"
                Case ">"
                    SingleCharacter = "^rl"
                Case "/"
                    SingleCharacter = "4(^"
                Case "?"
                    SingleCharacter = "#9?"
                Case "\"
                    SingleCharacter = "/_?"
                Case "|"
                    SingleCharacter = "_@("
                Case " "
                    ' A space is replaced like any other listed character, so spaces never reach
                    ' the output as spaces; it contributes "#=B".
                    SingleCharacter = "B=#"
            End Select
            ' Reversing has no effect on an unmatched single character, so such characters
            ' keep their original position and form.
            EncryptedString = EncryptedString & StrReverse(SingleCharacter)
        Next Counter
        ' The output equals the input only when no character was replaced, so a marker string
        ' is returned instead of an unchanged value.
        If TextToEncrypt = EncryptedString Then
            ' For an empty or Nothing input, Len gives 0 and the loop runs once. Mid then returns
            ' an empty string, so EncryptedString ends up empty and compares equal to the input,
            ' and the marker is what gets returned.
            NewText = "%UnknownCharacter%"
            ' The marker is returned without the hexadecimal prefix, so a caller gets it back
            ' exactly as written here.
            Return NewText
        End If
        ' Every successful result starts with the same fixed hexadecimal prefix.
        NewText = Hex(8112006) & EncryptedString
        ' The returned value is the prefix followed by the reversed codes, in the same order as
        ' the positions that were read from the input.
        Return NewText
    End Function


End Class
