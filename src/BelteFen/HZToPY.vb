''' <summary>
''' Converts text to a string of pinyin-style initials. Printable ASCII characters from "!" to "~"
''' pass through unchanged. Every other character goes to GetPYChar, which encodes it in GB2312,
''' joins its two bytes into one integer and maps that integer to a letter by checking ascending
''' ranges. A character that does not yield two bytes, or whose value falls outside every range,
''' becomes "*". The output therefore has exactly one character per input character.
''' </summary>
Public Class HZToPY
    Public Function GetPYString(ByVal str As String) As String
        Dim py As String = ""
        For Each c As Char In str
            ' Space is below "!", so it goes to GetPYChar, where its single byte yields "*".
            If c >= "!"c AndAlso c <= "~"c Then
                py &= c.ToString()
            Else
                py &= GetPYChar(c.ToString())
            End If
        Next
        Return py
    End Function

    Public Function GetPYChar(ByVal c As String) As String
        Dim bytes() As Byte = System.Text.Encoding.GetEncoding("GB2312").GetBytes(c)
        ' A single-byte result, such as any ASCII character, has no two-byte value and is marked
        ' "*".
        If bytes.Length < 2 Then Return "*"
        ' The first byte is the high part. For example, bytes 176 and 161 give 176*256+161 =
        ' 45217, which lies in the first range and returns "a".
        Dim i As Integer = CInt(bytes(0)) * 256 + CInt(bytes(1))

        ' The ranges are checked in ascending order and do not overlap. No range returns "i", "u"
        ' or "v".
        If i >= 45217 AndAlso i <= 45252 Then
            Return "a"
        End If
        If i >= 45253 AndAlso i <= 45760 Then
            Return "b"
        End If

        If i >= 45761 AndAlso i <= 46317 Then
            Return "c"
        End If

        If i >= 46318 AndAlso i <= 46825 Then
            Return "d"
        End If

        If i >= 46826 AndAlso i <= 47009 Then
            Return "e"
        End If

        If i >= 47010 AndAlso i <= 47296 Then
            Return "f"
        End If

        If i >= 47297 AndAlso i <= 47613 Then
            Return "g"
        End If

        If i >= 47614 AndAlso i <= 48118 Then
            Return "h"
        End If

        If i >= 48119 AndAlso i <= 49061 Then
            Return "j"
        End If

        If i >= 49062 AndAlso i <= 49323 Then
            Return "k"
        End If

        If i >= 49324 AndAlso i <= 49895 Then
            Return "l"
        End If
        If i >= 49896 AndAlso i <= 50370 Then
            Return "m"
        End If

        If i >= 50371 AndAlso i <= 50613 Then
            Return "n"
        End If

        If i >= 50614 AndAlso i <= 50621 Then
            Return "o"
        End If

        If i >= 50622 AndAlso i <= 50905 Then
            Return "p"
        End If

        If i >= 50906 AndAlso i <= 51386 Then
            Return "q"
        End If

        If i >= 51387 AndAlso i <= 51445 Then
            Return "r"
        End If

        If i >= 51446 AndAlso i <= 52217 Then
            Return "s"
        End If

        If i >= 52218 AndAlso i <= 52697 Then
            Return "t"
        End If

        If i >= 52698 AndAlso i <= 52979 Then
            Return "w"
        End If
        If i >= 52980 AndAlso i <= 53688 Then
            Return "x"
        End If
        If i >= 53689 AndAlso i <= 54480 Then
            Return "y"
        End If

        If i >= 54481 AndAlso i <= 55289 Then
            Return "z"
        End If
        ' Values below 45217 or above 55289 end here.
        Return "*"
    End Function
End Class
