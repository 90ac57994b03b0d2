''' <summary>
''' Builds and checks serial numbers. GenerateId makes a five-group ID of digits from random numbers
''' and from digital roots of the current time and the machine name. encode turns each digit into a
''' letter, choosing one of two tables by the size of the digit to its right, and decode reverses
''' that using the neighbouring letter. MatchCode accepts a code only when both directions agree
''' with the ID, and no state is kept between calls.
''' </summary>
Module KeyLock
#Region "SERIAL NUMBER"
    ''' <summary>
    ''' Returns the digital root by summing decimal digits and recursing while the sum exceeds 9,
    ''' e.g. 2025 gives 2+0+2+5 = 9; any positive input yields 1 to 9 and zero yields 0.
    ''' </summary>
    Private Function Addad(ByVal val As Integer) As Integer
        Dim oper As Integer = 0
        Dim val2 As String = val.ToString
        For i As Integer = 0 To val2.Length - 1
            oper += CInt(val2(i).ToString)
        Next
        If (oper > 9) Then oper = Addad(oper)

        Return oper
    End Function

    ''' <summary>
    ''' Maps each character through getCharacterCode, reduces each code to its digital root, sums
    ''' them and reduces again; "ab1" gives 1+2+1 = 4, since non-letters count as 1.
    ''' </summary>
    Private Function Addad(ByVal val As String) As Integer
        Dim oper As Integer = 0
        Dim val2 As String = val
        For i As Integer = 0 To val2.Length - 1
            oper += Addad(getCharacterCode(val2(i).ToString))
        Next
        If (oper > 9) Then oper = Addad(oper)

        Return oper
    End Function

    Function decode(ByVal Code As String) As String
        Dim oper As String
        Dim parts As String() = Code.Split(New Char() {"-"c})
        ' Reads only the first five dash-separated groups and the first five characters of each;
        ' shorter input raises an index error and anything beyond is ignored.
        For j As Integer = 0 To 4
            Dim Item As String = parts(j)
            For i As Integer = 0 To 4
                If i <> 4 Then
                    ' Each letter is decoded with the following letter as factor, mirroring
                    ' encode; "ZVRNK" gives 1,2,3,4,5.
                    oper &= getID(Item(i).ToString, Item(i + 1).ToString)
                Else
                    ' The last letter of a group was encoded with itself as factor, so it is
                    ' decoded the same way.
                    oper &= getID(Item(i).ToString, Item(i).ToString)
                End If
            Next
            oper &= "-"
        Next
        ' Drops the trailing dash added after the fifth group.
        oper = oper.Substring(0, oper.Length - 1)
        Return oper
    End Function

    Function encode(ByVal ID As String) As String
        Dim oper As String
        Dim parts As String() = ID.Split(New Char() {"-"c})
        For j As Integer = 0 To 4
            Dim Item As String = parts(j)
            For i As Integer = 0 To 4
                If i <> 4 Then
                    ' Each digit is paired with its right neighbour: neighbours 1-5 select one
                    ' letter table and 6-9 the other, so group 12345 becomes ZVRNK, while a group
                    ' starting 19 starts with Y.
                    oper &= getCode(CInt(Item(i).ToString), CInt(Item(i + 1).ToString))
                Else
                    ' The last digit has no neighbour and uses itself as factor.
                    oper &= getCode(CInt(Item(i).ToString), CInt(Item(i).ToString))
                End If
            Next
            oper &= "-"
        Next
        oper = oper.Substring(0, oper.Length - 1)
        Return oper
    End Function

    Function GenerateId() As String
        Dim time As DateTime = Now
        Randomize()

        ' Each group is three random digits followed by two digital roots; every time value is
        ' offset by 1 so none is zero, keeping all digits in 1-9 and inside encode's tables.
        Dim oper As String = ""
        Dim val As Integer
        For j As Integer = 1 To 5
            For i As Integer = 1 To 3
                ' Rnd returns values in [0,1), so this yields 1 to 9.
                val = Int((9 * Rnd()) + 1)
                oper &= val
            Next
            If (j = 1) Then
                oper &= Addad(time.Day + 1)
                oper &= Addad(time.Millisecond + 1)
            ElseIf (j = 2) Then
                oper &= Addad(time.Month + 1)
                oper &= Addad(time.Second + 1)
            ElseIf (j = 3) Then
                oper &= Addad(time.Year + 1)
                oper &= Addad(time.Minute + 1)
            ElseIf (j = 4) Then
                oper &= Addad(time.DayOfWeek + 1)
                oper &= Addad(time.Hour + 1)
            ElseIf (j = 5) Then
                ' Week of month as Day/7 rounded, e.g. day 4 gives 0.57, which rounds to 1 and
                ' becomes 2.
                oper &= Addad(CInt(Math.Round(time.Day / 7, 0)) + 1)
                oper &= Addad(Environment.MachineName)
            End If
            oper &= "-"
        Next
        oper = oper.Substring(0, oper.Length - 1)
        Return oper
    End Function

    ''' <summary>
    ''' Letters a-z map to 1-26 regardless of case; any other character keeps the default 1.
    ''' </summary>
    Private Function getCharacterCode(ByVal val As String) As Integer
        val = val.ToLower
        Dim oper As Integer = 1
        Select Case val
            Case "a"
                oper = 1
            Case "b"
                oper = 2
            Case "c"
                oper = 3
            Case "d"
                oper = 4
            Case "e"
                oper = 5
            Case "f"
                oper = 6
            Case "g"
                oper = 7
            Case "h"
                oper = 8
            Case "i"
                oper = 9
            Case "j"
                oper = 10
            Case "k"
                oper = 11
            Case "l"
                oper = 12
            Case "m"
                oper = 13
            Case "n"
                oper = 14
            Case "o"
                oper = 15
            Case "p"
                oper = 16
            Case "q"
                oper = 17
            Case "r"
                oper = 18
            Case "s"
                oper = 19
            Case "t"
                oper = 20
            Case "u"
                oper = 21
            Case "v"
                oper = 22
            Case "w"
                oper = 23
            Case "x"
                oper = 24
            Case "y"
                oper = 25
            Case "z"
                oper = 26
        End Select
        Return oper
    End Function

    ''' <summary>
    ''' Returns "0" when the digit or the factor is outside 1-9, so such digits cannot round-trip
    ''' through decode.
    ''' </summary>
    Private Function getCode(ByVal val As Integer, ByVal factor As Integer) As String
        Dim oper As String = "0"
        If factor >= 1 And factor <= 5 Then
            Select Case val
                Case 1
                    oper = "Z"
                Case 2
                    oper = "V"
                Case 3
                    oper = "R"
                Case 4
                    oper = "N"
                Case 5
                    oper = "K"
                Case 6
                    oper = "H"
                Case 7
                    oper = "E"
                Case 8
                    oper = "B"
                Case 9
                    oper = "S"
            End Select
        ElseIf factor >= 6 And factor <= 9 Then
            Select Case val
                Case 1
                    oper = "Y"
                Case 2
                    oper = "U"
                Case 3
                    oper = "Q"
                Case 4
                    oper = "M"
                Case 5
                    oper = "J"
                Case 6
                    oper = "G"
                Case 7
                    oper = "D"
                Case 8
                    oper = "C"
                Case 9
                    oper = "T"
            End Select
        End If
        Return oper
    End Function

    ''' <summary>
    ''' The factor letter stands for the digit it encodes (Z/Y = 1, V/U = 2 through S/T = 9), which
    ''' tells which table val came from; val is not uppercased, so lowercase letters and unknown
    ''' pairs yield 0.
    ''' </summary>
    Private Function getID(ByVal val As String, ByVal factor As String) As Integer
        Dim oper As Integer = "0"
        factor = factor.ToUpper
        Select Case factor
            Case "Z", "Y", "V", "U", "R", "Q", "N", "M", "K", "J"
                Select Case val
                    Case "Z"
                        oper = 1
                    Case "V"
                        oper = 2
                    Case "R"
                        oper = 3
                    Case "N"
                        oper = 4
                    Case "K"
                        oper = 5
                    Case "H"
                        oper = 6
                    Case "E"
                        oper = 7
                    Case "B"
                        oper = 8
                    Case "S"
                        oper = 9
                End Select
            Case "H", "G", "E", "D", "B", "C", "S", "T"
                Select Case val
                    Case "Y"
                        oper = 1
                    Case "U"
                        oper = 2
                    Case "Q"
                        oper = 3
                    Case "M"
                        oper = 4
                    Case "J"
                        oper = 5
                    Case "G"
                        oper = 6
                    Case "D"
                        oper = 7
                    Case "C"
                        oper = 8
                    Case "T"
                        oper = 9
                End Select
        End Select
        Return oper
    End Function

    ''' <summary>
    ''' Both checks must pass: Code must equal the re-encoded ID and decoding Code must give back ID
    ''' exactly, dashes included.
    ''' </summary>
    Function MatchCode(ByVal ID As String, ByVal Code As String) As Boolean
        Dim encodeId As String = encode(ID)
        Dim decodeCode As String = decode(Code)

        If (encodeId = Code And decodeCode = ID) Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region
End Module
