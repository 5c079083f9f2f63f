Imports System.Management
Imports System.Globalization
Imports System.Text

Partial Module Activation

    ''' <summary>
    ''' Seeded from the current millisecond, so the seed is always between 0 and 999.
    ''' </summary>
    Private _random As New Random(Now.Millisecond)

    ''' <summary>
    ''' Two-element array (indices 0 and 1); TryInstall accepts a decoded key code only if it is
    ''' nonzero and equals either entry.
    ''' </summary>
    Friend _expectedChecksums(1) As Integer
    ''' <summary>
    ''' ExpiryCheckDate, KeyDays and KeyText are written by TryInstall through DecodeKey's ByRef
    ''' parameters, so they can change even when the key is rejected.
    ''' </summary>
    Friend ExpiryCheckDate As DateTime
    Friend KeyDays As Integer
    Friend KeyText As String
    Friend KeyTag As String
    Friend KeyKind As LicenseKind
    Friend KeyLevel As Byte
    Friend KeyOwner As String
    Friend ExpiryDate As DateTime

    ''' <summary>
    ''' Checks a 24-symbol key against this machine and the current user.
    ''' </summary>
    Friend NotInheritable Class KeyValidator

        ''' <summary>
        ''' Resets kind, machineCode and userCode on entry, but not keyDate or level, so those two
        ''' keep their old values on failure. Returns True only after both checksums, the date, and
        ''' the machine and user codes pass.
        ''' </summary>
        Friend Function TryValidate(ByVal key As String, ByRef kind As LicenseKind, ByRef machineCode As Integer, ByRef userCode As Integer, ByRef keyDate As DateTime, ByRef level As Byte) As Boolean

            Dim machineHash As Integer
            Dim firstPart(3) As Byte
            Dim secondPart(3) As Byte
            Dim storedSum As Byte
            Dim index As Integer
            Dim combined(7) As Byte
            Dim position As Byte
            Dim data(14) As Byte
            Dim searcher As ManagementObjectSearcher
            Dim userHash As Integer
            Dim parsedDate As DateTime
            Dim keyMachine As Integer
            Dim keyUser As Integer
            Dim swap As Byte

            kind = LicenseKind.None
            machineCode = 0
            userCode = 0

            ' IsWellFormed makes sure there are exactly 24 alphabet symbols, so ParseKeyBytes can
            ' index every position and return 15 bytes.
            If KeyCodec.IsWellFormed(key) Then

                data = KeyCodec.ParseKeyBytes(key)
                ' Byte 8 gives the index that was exchanged with byte 5; it must be at most 14 to
                ' index data.
                position = data(8)

                If position > 14 Then
                    Return False
                End If

                ' Exchanging the two bytes undoes itself. If position is 5, nothing changes.
                swap = data(position)
                data(position) = data(5)
                data(5) = swap

                ' The checksum is stored in byte 14, so that byte is zeroed before recomputing; a
                ' zero byte does not affect the XOR.
                storedSum = data(14)
                data(14) = 0

                If storedSum = Checksum.ComputeChecksum(data) Then

                    Try
                        ' Each date component is a constant minus key bytes. For example, with
                        ' data(8)=3 and data(0)=240 the first component is 255−3−240=12. A
                        ' negative or invalid result makes Parse throw, which rejects the key.
                        parsedDate = DateTime.Parse(CStr(255 - data(8) - data(0)) & StringResources.LookupString(1433170903) & CStr(99 - position - data(11)) & StringResources.LookupString(1433205138) & CStr(193 - data(8) - data(3)), New CultureInfo(StringResources.LookupString(1433205352), True))
                    Catch parseError As Exception
                        Return False
                    End Try

                    ' A date later than now rejects the key.
                    If Not IsDate(parsedDate) Or parsedDate > Now Then
                        Return False
                    End If

                    ' Bytes 9, 7, 12, 2 and 10, 1, 4, 6 are gathered into two 4-byte groups and
                    ' read as integers in the platform's byte order.
                    firstPart(0) = data(9)
                    firstPart(1) = data(7)
                    firstPart(2) = data(12)
                    firstPart(3) = data(2)

                    secondPart(0) = data(10)
                    secondPart(1) = data(1)
                    secondPart(2) = data(4)
                    secondPart(3) = data(6)

                    For index = 0 To 3
                        combined(index) = firstPart(index)
                        combined(index + 4) = secondPart(index)
                    Next

                    ' Byte 13 is a second checksum, taken over only those eight gathered bytes.
                    If data(13) = Checksum.ComputeChecksum(combined) Then

                        keyMachine = BitConverter.ToInt32(firstPart, 0)
                        keyUser = BitConverter.ToInt32(secondPart, 0)

                        Try
                            ' If the query returns several objects, machineHash comes from the
                            ' last one; if it returns none, machineHash stays 0. Any exception
                            ' here rejects the key.
                            searcher = New ManagementObjectSearcher(StringResources.LookupString(1433205324), StringResources.LookupString(1433205339))

                            For Each item As ManagementObject In searcher.Get()
                                machineHash = Math.Abs(item(StringResources.LookupString(1433205256)).GetHashCode())
                            Next

                        Catch searchError As Exception
                            Return False
                        End Try

                        userHash = Math.Abs(ProjectInstances.GetUser().Name.GetHashCode())

                        ' On an exact machine match, the user must also match and the kind bits
                        ' must be exactly 128. A machine match with a user mismatch falls through
                        ' to the final Return False.
                        If keyMachine = machineHash Then

                            If keyUser = userHash Then

                                ' Mask 248 keeps the top five bits for the kind and mask 7 keeps a
                                ' level of 0–7. For example, 0x83 gives kind bits 128 and level 3.
                                Dim kindBits As Byte = CByte(data(5) And 248)

                                If kindBits = 128 Then
                                    kind = LicenseKind.Full
                                    level = CByte(data(5) And 7)
                                    machineCode = keyMachine
                                    userCode = keyUser
                                    keyDate = parsedDate
                                    Return True
                                End If

                                Return False

                            End If

                        ElseIf keyMachine Mod 3 = 1 Or keyMachine Mod 3 = 2 Then

                            ' Without a machine match, both codes must have remainder 1 or 2. VB's
                            ' Mod keeps the sign, so 7 passes (7 Mod 3 = 1) but −7 fails (−7 Mod 3
                            ' = −1).
                            If keyUser Mod 3 = 1 Or keyUser Mod 3 = 2 Then

                                ' Only these five kind values are cast straight to LicenseKind on
                                ' this path; 128 is not among them.
                                Select Case CByte(data(5) And 248)
                                    Case 8, 16, 32, 192, 64
                                        kind = CType(CByte(data(5) And 248), LicenseKind)
                                        level = CByte(data(5) And 7)
                                        machineCode = keyMachine
                                        userCode = keyUser
                                        keyDate = parsedDate
                                        Return True
                                    Case Else
                                        Return False
                                End Select

                            End If

                        Else

                            Return False

                        End If

                    Else

                        Return False

                    End If

                Else

                    Return False

                End If

            Else

                Return False

            End If

            Return False

        End Function

    End Class

    ''' <summary>
    ''' Decodes a 16-byte key into the module fields and, when the code is accepted, copies the
    ''' bytes into Startup.SeedBytes.
    ''' </summary>
    Friend NotInheritable Class KeyInstaller

        Friend Function TryInstall(ByVal keyBytes As Byte()) As InstallResult

            Dim code As Integer
            Dim valid As Boolean = True

            code = DecodeKey(keyBytes, ExpiryCheckDate, KeyDays, KeyText)

            If (code <> 0 And ((code = _expectedChecksums(0)) Or (code = _expectedChecksums(1)))) Then

                ' CopyTo needs SeedBytes to hold at least 16 bytes from index 0.
                keyBytes.CopyTo(Startup.SeedBytes, 0)
                Return InstallResult.Success

            Else

                Return InstallResult.Failed

            End If

        End Function

        ''' <summary>
        ''' Returns an integer code built from the key, or 0 when a check fails or anything throws.
        ''' Failing the length, leading-byte or checksum test falls through with code still 0.
        ''' </summary>
        Friend Function DecodeKey(ByRef keyBytes As Byte(), ByRef keyDate As DateTime, ByRef days As Integer, ByRef edition As String) As Integer

            Dim sums(3) As Byte
            Dim parts(7) As Byte
            Dim editionText As String
            Dim storedSum As Byte
            Dim index As Integer
            Dim failure As Integer
            Dim code As Integer = 0

            Dim parseError As Exception
            Dim decodeError As Exception

            editionText = String.Empty

            Try

                ' The key must be 16 bytes with byte 0 equal to zero; byte 12 holds the checksum
                ' of the rest.
                If (UBound(keyBytes) = 15) Then

                    If keyBytes(0) = &H0 Then

                        storedSum = keyBytes(12)
                        keyBytes(12) = &H0

                        If (Checksum.ComputeChecksum(keyBytes) = storedSum) Then

                            ' Byte 12 is restored only on this matching path, so on a mismatch the
                            ' caller's array keeps a zero there.
                            keyBytes(12) = storedSum
                            ' CByte throws OverflowException for a negative result, so bytes 6, 3,
                            ' 10 and 8 must be at least &HC1 and bytes 15, 7, 2 and 4 at least 3.
                            ' Otherwise the outer Catch returns 0.
                            parts(0) = CByte((keyBytes(6) - &HC1))
                            parts(2) = CByte((keyBytes(3) - &HC1))
                            parts(4) = CByte((keyBytes(10) - &HC1))
                            parts(6) = CByte((keyBytes(8) - &HC1))
                            parts(1) = CByte((keyBytes(15) - &H3))
                            parts(3) = CByte((keyBytes(7) - &H3))
                            parts(5) = CByte((keyBytes(2) - &H3))
                            parts(7) = CByte((keyBytes(4) - &H3))

                            For index = 0 To 3

                                ' Each sum adds a pair of parts, for example 0x10 + 0x20 = 0x30. A
                                ' pair totaling over 255 overflows and the key is rejected.
                                sums(index) = CByte((parts((index * 2)) + parts(((index * 2) + 1))))

                            Next

                            code = BitConverter.ToInt32(sums, 0)

                            ' The decimal text must have at least 8 characters: 10000000
                            ' qualifies, and so does −1234567 because the minus sign counts.
                            If CStr(code).Length >= 8 Then

                                ' A negative code has a remainder of 0 or less, so only positive
                                ' codes get past this test.
                                If (code Mod 3) = 1 Then

                                    Try
                                        ' Each component is byte 13 minus another byte. CByte
                                        ' throws when that difference is negative, and the inner
                                        ' Catch rejects the key.
                                        keyDate = DateTime.Parse(CStr(CByte((keyBytes(13) - keyBytes(1)))) & StringResources.LookupString(1433170903) & CStr(CByte((keyBytes(13) - keyBytes(5)))) & StringResources.LookupString(1433205138) & CStr(CByte((keyBytes(13) - keyBytes(9)))), New CultureInfo(StringResources.LookupString(1433205352), True))

                                    Catch parseError
                                        failure = 0
                                        GoTo Rejected

                                    End Try

                                    If Not IsDate(keyDate) Or keyDate > Now Then
                                        failure = 0
                                        GoTo Rejected
                                    End If

                                    ' Byte 14 must be 0–5 to be accepted as the day count.
                                    If keyBytes(14) <= 5 Then
                                        days = keyBytes(14)
                                    Else
                                        failure = 0
                                        GoTo Rejected
                                    End If

                                    ' Byte 11 is decoded as one character with code page 20106 and
                                    ' must equal one of two looked-up strings.
                                    editionText = Encoding.GetEncoding(20106).GetString(keyBytes, 11, 1)

                                    Select Case editionText
                                        Case StringResources.LookupString(1433205372), StringResources.LookupString(1433205222)
                                            edition = editionText
                                            GoTo Accepted
                                        Case Else
                                            failure = 0
                                            GoTo Rejected
                                    End Select

                                Else

                                    failure = 0
                                    GoTo Rejected

                                End If

                            Else

                                failure = 0
                                GoTo Rejected

                            End If

                        End If
                    End If
                End If
' Reached both on acceptance and by falling through from the failed outer checks, so code is
' returned either way.
Accepted:


            Catch decodeError

                ' Any exception not caught earlier, including overflows from the CByte
                ' conversions, yields 0.
                code = 0

            End Try

            DecodeKey = code

            ' Leaves the function so the Rejected label below is not run.
            Exit Function

Rejected:

            ' Every path that jumps here sets failure to 0.
            DecodeKey = failure

        End Function

        ''' <summary>
        ''' Drops byte 0 and formats the remaining 15 bytes; any array that is not 16 bytes yields
        ''' an empty string.
        ''' </summary>
        Friend Function ToKeyString(ByVal keyBytes As Byte()) As String

            Dim index As Integer
            Dim payload(14) As Byte

            If UBound(keyBytes) = 15 Then

                For index = 0 To 14

                    payload(index) = keyBytes((index + 1))

                Next

                ToKeyString = KeyCodec.FormatKey(payload, StringResources.LookupString(1433205364))

            Else

                ToKeyString = String.Empty

            End If

        End Function

    End Class

    Private NotInheritable Class Checksum

        ''' <summary>
        ''' XORs all bytes and inverts the result, so byte order does not matter. For example, {1,
        ''' 2} gives 3 and then 0xFC; an empty array gives 0xFF.
        ''' </summary>
        Friend Shared Function ComputeChecksum(ByVal data As Byte()) As Byte

            Dim start As Integer = 0
            Dim result As Byte
            Dim index As Integer

            For index = start To UBound(data)

                result = (result Xor data(index))

            Next

            result = result Xor &HFF

            ComputeChecksum = result

        End Function

    End Class

    ''' <summary>
    ''' Converts 15 bytes (120 bits) to and from 24 symbols of 5 bits each.
    ''' </summary>
    Private NotInheritable Class KeyCodec

        ''' <summary>
        ''' The data must supply at least 120 bits, or Substring throws. The alphabet must have at
        ''' least 32 characters, because each symbol index is 0–31.
        ''' </summary>
        Friend Shared Function FormatKey(ByVal data As Byte(), ByVal edition As String) As String

            Dim bits As String = String.Empty
            Dim index As Integer
            Dim values(23) As Integer
            Dim text As String = String.Empty
            Dim groups(5) As String
            Dim alphabet As String

            Select Case edition
                Case StringResources.LookupString(1433205222)
                    alphabet = StringResources.LookupString(1433205246)
                Case Else
                    alphabet = StringResources.LookupString(1433205207)
            End Select

            For index = 0 To UBound(data)

                ' Each byte's bits are prepended most-significant first, and the whole string is
                ' then reversed. This leaves the bytes in their original order with each byte's
                ' bits least-significant first.
                bits = ByteToBits(data(index)) & bits

            Next

            bits = StrReverse(bits)

            For index = 0 To 23

                ' Reversing each 5-bit slice puts its first stream bit as the least significant
                ' bit. Each symbol is prepended, so group 0 ends up last in the text.
                values(index) = BitsToInteger(StrReverse(bits.Substring((index * 5), 5)))
                text = CStr(alphabet(values(index))) & text

            Next

            For index = 0 To 5
                ' Splits the 24 symbols into six groups of four for the looked-up format string.
                groups(index) = Mid(text, (index * 4) + 1, 4)
            Next

            text = String.Format(StringResources.LookupString(1433205168), groups)

            FormatKey = text

        End Function

        Friend Shared Function ParseKeyBytes(ByVal key As String) As Byte()

            Dim index As Integer
            Dim values(23) As Integer
            Dim data(14) As Byte
            Dim bits As String = String.Empty

            ' Separators are removed and the text is reversed, undoing FormatKey's prepending so
            ' that index 0 is group 0. Parsing always uses the alphabet FormatKey picks for the
            ' 1433205222 edition.
            key = Replace(key, StringResources.LookupString(1433202930), String.Empty)
            key = StrReverse(key)

            For index = 0 To 23

                ' InStr is 1-based, so subtracting 1 gives an index of 0–31. IsWellFormed has
                ' already excluded the −1 case.
                values(index) = CInt(InStr(StringResources.LookupString(1433205246), key.Substring((index), 1)) - 1)
                bits = FiveBitsToString(values(index)) & bits

            Next

            bits = StrReverse(bits)

            For index = 0 To 14

                ' Each 8-bit slice is reversed back to most-significant first, which rebuilds the
                ' original byte exactly.
                data(index) = CByte(BitsToInteger(StrReverse(bits.Substring((index * 8), 8))))

            Next

            ParseKeyBytes = data

        End Function

        ''' <summary>
        ''' After separators are removed, the key must be exactly 24 characters and every one must
        ''' be in the alphabet.
        ''' </summary>
        Friend Shared Function IsWellFormed(ByVal key As String) As Boolean

            Dim index As Integer

            key = Replace(key, StringResources.LookupString(1433202930), String.Empty)

            If Len(key) = 24 Then

                For index = 0 To 23

                    If InStr(StringResources.LookupString(1433205246), key.Substring((index), 1)) <= 0 Then
                        IsWellFormed = False
                        Exit Function
                    End If

                Next

                IsWellFormed = True
            Else
                IsWellFormed = False
            End If
        End Function

        ''' <summary>
        ''' The masks 256 / 2^bit run from 128 down to 1, so the bits come out most significant
        ''' first.
        ''' </summary>
        Private Shared Function ByteToBits(ByVal value As Byte) As String

            Dim bit As Byte
            Dim bits As String = String.Empty

            For bit = 1 To 8
                If (value And CByte(256 / (2 ^ bit))) > 0 Then
                    bits = bits & StringResources.LookupString(1433170168)
                Else
                    bits = bits & StringResources.LookupString(1433146302)
                End If
            Next

            ByteToBits = bits

        End Function

        ''' <summary>
        ''' The masks run from 16 down to 1; any bits at 32 or above are dropped.
        ''' </summary>
        Private Shared Function FiveBitsToString(ByVal value As Integer) As String

            Dim bit As Byte
            Dim bits As String = String.Empty

            For bit = 1 To 5
                If (value And CInt(32 / (2 ^ bit))) > 0 Then
                    bits = bits & StringResources.LookupString(1433170168)
                Else
                    bits = bits & StringResources.LookupString(1433146302)
                End If
            Next

            FiveBitsToString = bits

        End Function

        ''' <summary>
        ''' The reversal makes index 0 the least significant bit, so "1011" gives 8+2+1 = 11. An
        ''' empty string gives 0.
        ''' </summary>
        Private Shared Function BitsToInteger(ByVal bits As String) As Integer

            Dim index As Integer
            Dim result As Integer = 0

            If bits.Length > 0 Then
                bits = StrReverse(bits)
                For index = 0 To (bits.Length - 1)
                    result += CInt(bits.Substring(index, 1)) * CInt(2 ^ index)
                Next
            End If

            BitsToInteger = result

        End Function

    End Class

End Module
