' Shared helpers: two bubble sorts, a regular-expression extractor keyed by a case number, and an
' MD5 hex digest. The functions are independent and the module keeps no state between calls. Both
' sorts reorder the array they are given, so the caller's array changes too, and they also return
' it typed as Object.
Imports System.Security.Cryptography
Module Module1
    ''' <summary>
    ''' Sorts ascending. A pair in which both items are numeric is compared by value, and any other
    ''' pair by string order. For example, {"10","9","b"} becomes {"9","10","b"}: 10 &gt; 9 swaps,
    ''' and "10" against "b" is a string compare.
    ''' </summary>
    Public Function BubbleSort(ByVal Ar() As String)

        Dim I As Integer
        Dim K As Integer
        Dim tempVar As Object
        Dim bChange As Boolean

        ' Each pass moves the largest remaining item to index Length - I, so the inner loop stops
        ' one place earlier each pass. An array of zero or one item never enters the loop.
        For I = 1 To Ar.Length - 1

            bChange = False
            For K = 0 To Ar.Length - 1 - I
                '冒泡排序含数字和字符串排序
                If IsNumeric(Ar(K)) And IsNumeric(Ar(K + 1)) Then
                    If CDbl(Ar(K)) - CDbl(Ar(K + 1)) > 0 Then
                        tempVar = Ar(K)
                        Ar(K) = Ar(K + 1)
                        Ar(K + 1) = tempVar
                        bChange = True
                    End If
                Else
                    If Ar(K) > Ar(K + 1) Then
                        tempVar = Ar(K)
                        Ar(K) = Ar(K + 1)
                        Ar(K + 1) = tempVar
                        bChange = True
                    End If
                End If
            Next K

            ' A pass with no swaps means the array is already ordered, so the remaining passes are
            ' skipped.
            If Not bChange Then
                Exit For
            End If

        Next I

        Return Ar

    End Function
    ''' <summary>
    ''' Sorts the columns of a two-row array by row 0 and swaps row 1 in step, keeping each pair
    ''' together. For example, columns (3,a),(1,b) become (1,b),(3,a).
    ''' </summary>
    Public Function BubbleSort2(ByVal Ar(,) As Double)
        Dim I As Integer
        Dim K As Integer
        Dim tempVar As Object
        Dim bChange As Boolean

        ' The column count comes from dimension 1, and only rows 0 and 1 are ever read or moved.
        For I = 1 To Ar.GetLength(1) - 1
            bChange = False

            For K = 0 To Ar.GetLength(1) - 1 - I
                If Ar(0, K) > Ar(0, K + 1) Then
                    tempVar = Ar(0, K)
                    Ar(0, K) = Ar(0, K + 1)
                    Ar(0, K + 1) = tempVar
                    tempVar = Ar(1, K)
                    Ar(1, K) = Ar(1, K + 1)
                    Ar(1, K + 1) = tempVar
                    bChange = True

                End If
            Next K

            If Not bChange Then
                Exit For
            End If

        Next I

        Return Ar
    End Function
    ''' <summary>
    ''' Returns the first match of the pattern chosen by n, with its marker character removed. It
    ''' returns Nothing when nothing matches or when n is outside 0 to 8.
    ''' </summary>
    Public Function ExtractByPattern(ByVal shuju As String, ByVal n As Byte) As String
        Dim str, t As String
        t = Nothing
        Select Case n
            Case 0
                ' A line feed followed by digits and dots. With "abc" & vbLf & "12.5x" the result
                ' is "12.5".
                str = "[" & vbLf & "][0-9|\.]{1,}"
                Dim ts As New System.Text.RegularExpressions.Regex(str)
                If ts.IsMatch(shuju) = True Then
                    t = ts.Match(shuju).Value
                    t = Replace(t, vbLf, "")
                End If
            Case 1
                ' A "*" followed by digits and dots. With "x*3.2" the result is "3.2".
                str = "[\*][0-9|\.]{1,}"
                Dim ts As New System.Text.RegularExpressions.Regex(str)
                If ts.IsMatch(shuju) = True Then
                    t = ts.Match(shuju).Value
                    t = Replace(t, "*", "")
                End If
            Case 2
                ' A letter A–H, then 0 or 1, then a digit, at the end of the string. For example
                ' "C07" is matched.
                str = "[A-H][0-1][0-9]$"
                Dim ts As New System.Text.RegularExpressions.Regex(str)
                If ts.IsMatch(shuju) = True Then
                    t = ts.Match(shuju).Value
                End If
            Case 3
                ' A "%" followed by digits, dots and signs. With "%-1.5" the result is "-1.5".
                str = "[%][0-9|\.|\+|-]{1,}"
                Dim ts As New System.Text.RegularExpressions.Regex(str)
                If ts.IsMatch(shuju) = True Then
                    t = ts.Match(shuju).Value
                    t = Replace(t, "%", "")
                End If
            Case 4
                ' Greedy, so the match runs from "smp" to the last "*" on that line. Every "*" is
                ' then removed, so "smp12*ab*" gives "smp12ab".
                str = "smp.{1,}" & "\*"
                Dim ts As New System.Text.RegularExpressions.Regex(str)
                If ts.IsMatch(shuju) = True Then
                    t = ts.Match(shuju).Value
                    t = Replace(t, "*", "")
                    t = Replace(t, vbLf, "", 1, 1)
                End If
            Case 5
                ' The "ctr" prefix is kept and only the line feed is dropped. For example, "ctr" &
                ' vbLf & "4.5" gives "ctr4.5".
                str = "ctr" & vbLf & "[0-9|\.]{1,}"
                Dim ts As New System.Text.RegularExpressions.Regex(str)
                If ts.IsMatch(shuju) = True Then
                    t = ts.Match(shuju).Value
                    t = Replace(t, vbLf, "")
                End If
            Case 6
                ' Trailing digits only. With "A12" the result is "12".
                str = "[0-9]{1,}$"
                Dim ts As New System.Text.RegularExpressions.Regex(str)
                If ts.IsMatch(shuju) = True Then
                    t = ts.Match(shuju).Value
                End If
            Case 7
                ' Anchored at both ends, so only a whole string of one or two digits matches.
                str = "^[0-9]{1,2}$"
                Dim ts As New System.Text.RegularExpressions.Regex(str)
                If ts.IsMatch(shuju) = True Then
                    t = ts.Match(shuju).Value
                End If
            Case 8
                ' The token between "-END-" and the next line break. Only the leading "-END-" and
                ' break are removed, so the trailing vbNewLine stays in the result.
                str = "-END-" & vbNewLine & "[0-9a-zA-Z]{1,}" & vbNewLine
                Dim ts As New System.Text.RegularExpressions.Regex(str)
                If ts.IsMatch(shuju) = True Then
                    t = ts.Match(shuju).Value
                    t = Replace(t, "-END-" & vbNewLine, "")
                End If
        End Select

        Return t
    End Function
    Public Function Md5hash_String(ByVal InputString As String) As String

        Dim byteSource As Byte()
        Dim byteHash As Byte()
        Dim strHashData As String = Nothing
        Dim i As Integer

        byteSource = New System.Text.ASCIIEncoding().GetBytes(InputString)

        ' The input is turned into bytes with ASCII encoding. MD5 is obtained by name through
        ' CryptoConfig, and each of its 16 bytes is appended with Hex in lower case.
        byteHash = CType(CryptoConfig.CreateFromName("MD5"), HashAlgorithm).ComputeHash(byteSource)

        For i = 0 To 15
            strHashData &= Hex(byteHash(i)).ToLower
        Next

        Return strHashData

    End Function


End Module
