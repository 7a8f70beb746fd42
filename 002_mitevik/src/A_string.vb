' Shared helpers that cut a slice out of a string using 1-based positions, like the VB Left, Mid
' and Right functions, but that clamp requests running past the end instead of throwing. Left and
' Right return the whole string when the requested length is longer than it. Both Mid overloads
' return an empty string when the start lies past the end. The three-argument Mid also shortens
' the length so the slice stops at the last character. No state is shared between calls.
Option Strict Off
Imports VB = Microsoft.VisualBasic

Public Class A_string

    '**********************************************************
    '　概要　：　指定された文字数文字列を戻し
    '　引数　：　stTarget（文字列)
    '　　　　：　iLength　(長さ）
    '　戻り値：string
    '**********************************************************
    Public Shared Function Left(ByVal stTarget As String, ByVal iLength As Integer) As String
        Dim stWork As String
        ' When iLength exceeds the string's length, the whole string is returned, e.g. Left("abc",
        ' 5) gives "abc".
        If iLength <= stTarget.Length Then           '求める長さが文字列より短い
            stWork = stTarget.Substring(0, iLength)
        Else
            stWork = stTarget
        End If
        Return (stWork)
    End Function
    '**********************************************************
    '　概要　：　指定された位置くから後に文字列を戻す
    '　引数　：　stTarget（文字列)
    '　　　　：　iStart　(位置）
    '　戻り値：string
    '**********************************************************
    Public Shared Function Mid(ByVal stTarget As String, ByVal iStart As Integer) As String
        Dim stWork As String
        If iStart <= stTarget.Length Then           '求める位置がより短い
            ' iStart is 1-based, so Substring gets iStart - 1; Mid("abcde", 2) takes 4 characters
            ' from index 1, giving "bcde".
            stWork = stTarget.Substring(iStart - 1, stTarget.Length - iStart + 1)
        Else
            ' A start beyond the last character gives an empty string rather than an exception.
            stWork = String.Empty
        End If
        Return (stWork)
    End Function
    '**********************************************************
    '　概要　：　指定された位置くから指定文字列を戻す
    '　引数　：　stTarget（文字列)
    '　　　　：　iStart　(位置）
    '　　　　：　iLength　(長さ）
    '　戻り値：string
    '**********************************************************
    Public Shared Function Mid(ByVal stTarget As String, ByVal iStart As Integer, ByVal iLength As Integer) As String
        Dim stWork As String
        If iStart <= stTarget.Length Then           '求める位置がより短い
            ' Checks whether the last requested position fits; Mid("abcde", 4, 5) would end at
            ' position 8, past 5, so the else branch returns "de".
            If iStart + iLength - 1 <= stTarget.Length Then
                '求める長さが文字列より短い
                stWork = stTarget.Substring(iStart - 1, iLength)
            Else
                stWork = stTarget.Substring(iStart - 1, stTarget.Length - iStart + 1)
            End If
        Else
            stWork = String.Empty
        End If
        Return (stWork)
    End Function
    '**********************************************************
    '　概要　：　右から指定された文字数文字を戻す
    '　引数　：　stTarget（文字列)
    '　戻り値：string
    '**********************************************************
    Public Shared Function Right(ByVal stTarget As String, ByVal iLength As Integer) As String
        Dim stWork As String
        If iLength <= stTarget.Length Then           '求める長さが文字列より短い
            ' The slice starts at Length - iLength; Right("abcde", 2) starts at index 3, giving
            ' "de".
            stWork = stTarget.Substring(stTarget.Length - iLength, iLength)
        Else
            stWork = stTarget
        End If
        Return (stWork)
    End Function

End Class
