' XORs a byte array in place and returns it: each byte combines the header key byte, the previous
' input byte (a length-derived value for the first byte) and a generator seeded from header bytes
' 0 and 2.
Option Strict Off
Option Explicit On


Friend NotInheritable Class KeystreamCipher

    Public Shared Function XorWithKeystream(ByVal header() As Byte, ByVal data() As Byte) As Byte()
        Dim key As Byte = header(1)
        Dim length As Integer = data.Length
        Dim mix As Byte = CByte(((length + 11) Xor (key + 7)) And &HFF)

        Dim seed As UInteger = (CUInt(header(0)) Or (CUInt(header(2)) << 8)) + (CUInt(mix) << 3)
        Dim stream As UShort = 0
        Dim index As Integer = 0
        Dim streamByte As Byte
        Dim current As Byte

        Do While index < length

            ' Each generator step yields 16 bits. The low byte serves an even index and the high
            ' byte serves the following odd index.
            If (index And 1) = 0 Then
                seed = CUInt((CULng(seed) * 214013UL + 2531011UL) And &HFFFFFFFFUL)
                stream = CUShort(seed >> 16)
            End If

            streamByte = CByte(stream And &HFFUS)
            stream = stream >> 8

            current = data(index)

            data(index) = CByte(((current Xor key) Xor (mix + 3) Xor streamByte) And &HFF)
            mix = current
            index = index + 1

        Loop
        Return data
    End Function

End Class
