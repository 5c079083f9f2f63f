''' <summary>
''' DCC packets (address bytes, instruction bytes, XOR error byte) for the DCC test dialog, which
''' sends them through Logger.ConsoleWrite.
''' </summary>
Friend Module DCCDevice

    Friend NotInheritable Class DccPacketBuilder

        ''' <summary>
        ''' Basic accessory decoder packet: 10AAAAAA, 1AAACDDD, XOR. address is the 9-bit decoder
        ''' address, pair the output pair (0 to 3), output the output of the pair (0 or 1), on
        ''' the activation bit C.
        ''' </summary>
        Public Function GetBinaryStateControlSeq(ByVal address As Integer, ByVal pair As Byte, ByVal output As Byte, ByVal [on] As Boolean) As Byte()
            Dim packet(2) As Byte
            packet(0) = CByte(&H80 Or (address And &H3F))
            packet(1) = CByte(&H80 Or (((Not (address >> 6)) And &H7) << 4) Or (If([on], 1, 0) << 3) Or ((pair And &H3) << 1) Or (output And &H1))
            packet(2) = CByte(packet(0) Xor packet(1))
            Return packet
        End Function

        ''' <summary>
        ''' Binary state control, short form (instruction 11011101, DLLLLLLL) for states 0 to 127,
        ''' 2-digit address.
        ''' </summary>
        Public Function GetDCCShortFunctionControlSeq(ByVal address As Byte, ByVal [function] As Byte, ByVal [on] As Boolean) As Byte()
            Return Finish(New Byte() {CByte(address And &H7F), &HDD, StateByte([function], [on])})
        End Function

        ''' <summary>
        ''' Binary state control, long form (instruction 11000000, DLLLLLLL, HHHHHHHH) for states
        ''' up to 32767, 2-digit address.
        ''' </summary>
        Public Function GetDCCShortAddressFunctionControlSeq(ByVal address As Byte, ByVal [function] As Integer, ByVal [on] As Boolean) As Byte()
            Return Finish(New Byte() {CByte(address And &H7F), &HC0, StateByte([function], [on]), CByte(([function] >> 7) And &HFF)})
        End Function

        ''' <summary>
        ''' Binary state control, short form, 4-digit address (11AAAAAA, AAAAAAAA).
        ''' </summary>
        Public Function GetDCCLongFunctionControlSeq(ByVal address As Integer, ByVal [function] As Byte, ByVal [on] As Boolean) As Byte()
            Return Finish(New Byte() {HighAddress(address), CByte(address And &HFF), &HDD, StateByte([function], [on])})
        End Function

        ''' <summary>
        ''' Binary state control, long form, 4-digit address.
        ''' </summary>
        Public Function GetDCCLongAddressFunctionControlSeq(ByVal address As Integer, ByVal [function] As Integer, ByVal [on] As Boolean) As Byte()
            Return Finish(New Byte() {HighAddress(address), CByte(address And &HFF), &HC0, StateByte([function], [on]), CByte(([function] >> 7) And &HFF)})
        End Function

        Private Function HighAddress(ByVal address As Integer) As Byte
            Return CByte(&HC0 Or ((address >> 8) And &H3F))
        End Function

        Private Function StateByte(ByVal [function] As Integer, ByVal [on] As Boolean) As Byte
            Return CByte((If([on], &H80, 0)) Or ([function] And &H7F))
        End Function

        ''' <summary>
        ''' Appends the error byte, the XOR of all bytes before it.
        ''' </summary>
        Private Function Finish(ByVal data() As Byte) As Byte()
            Dim packet(data.Length) As Byte
            Array.Copy(data, packet, data.Length)
            For index As Integer = 0 To data.Length - 1
                packet(data.Length) = packet(data.Length) Xor data(index)
            Next
            Return packet
        End Function

    End Class

End Module
