' Implements a programmer backend: its capability overrides return fixed flag sets, and its text,
' idle, snapshot, register, record and frame overrides each forward to one PacketEncoder call.
' Three detection routines are built on those forwards. TryReadCounter derives an address and
' address-type code from cell 41, cell 29 and the SX1 record. OnStatusQuery builds capability and
' info flags by reading cells and writing test values, and OnConfigQuery also gathers identity
' bytes and three slot pairs. Where a routine writes test values, it reads the current value or
' record first and writes it back afterwards, so that order must be kept.
Partial Module DeviceProtocol

    Partial Friend Class ClientSession

        Friend Structure IntPair
            Dim First As Integer
            Dim Second As Integer
        End Structure

        Friend Structure IndexedByte
            Dim Index As Integer
            Dim Value As Byte
        End Structure

        Friend Structure ByteRecord
            Dim Byte0 As Byte
            Dim Byte1 As Byte
            Dim Byte2 As Byte
            Dim Byte3 As Byte
            Dim Byte4 As Byte
            Dim Byte5 As Byte
            Dim Byte6 As Byte
            Dim Byte7 As Byte
        End Structure

    End Class

    Partial Friend NotInheritable Class Heartbeat
        Inherits ProgrammerBase

        ''' <summary>
        ''' Runs the base constructor first, then takes the session from Startup once and keeps it
        ''' in Transport for the object's lifetime.
        ''' </summary>
        Sub New()
            MyBase.New()
            Transport = Startup.GetSession()
        End Sub

        ''' <summary>
        ''' Declared WithEvents so that handlers with a Handles Transport clause can bind to its
        ''' events. The constructor is the only place in this class that assigns it.
        ''' </summary>
        Private WithEvents Transport As BelrebexDevice

        ''' <summary>
        ''' Advertises a fixed set that does not depend on what is connected. By contrast,
        ''' OnStatusQuery and OnConfigQuery build their info output from what their probes return.
        ''' </summary>
        Public Overrides Function GetDeviceInfo() As DeviceInfo
            Return DeviceInfo.SX_BUS Or _
              DeviceInfo.SX_READ Or _
              DeviceInfo.LOCO_DECODER Or _
              DeviceInfo.SX1_EXTENDED Or _
              DeviceInfo.SX_WRITE Or _
              DeviceInfo.LOCO_PARAMS Or _
              DeviceInfo.EXT_DECODER Or _
              DeviceInfo.SX2_BUS Or _
              DeviceInfo.DCC_READ Or _
              DeviceInfo.DCC_LONG_ADDRESS Or _
              DeviceInfo.DCC_POM Or _
              DeviceInfo.DCC_SPEED_STEPS Or _
              DeviceInfo.DCC_EXTENDED Or _
              DeviceInfo.DCC_RAILCOM Or _
              DeviceInfo.DCC_128_STEPS Or _
              DeviceInfo.DCC_FULL Or _
              DeviceInfo.EXT_PARAMS
        End Function

        ''' <summary>
        ''' Fixed set of six program capabilities. The detection routines compute their own caps
        ''' value and ignore this one.
        ''' </summary>
        Public Overrides Function GetProgramCapability() As ProgCap
            Return ProgCap.SX1_STANDARD Or _
                ProgCap.SX1_ENHANCED Or _
                ProgCap.SX2_PARAM Or _
                ProgCap.DCC_CV Or _
                ProgCap.DCC_POM Or _
                ProgCap.SX_POM
        End Function

        ''' <summary>
        ''' Passes every argument unchanged, including force, and returns SetValue's result as the
        ''' success flag.
        ''' </summary>
        Public Overrides Function OnTextReceived(ByVal address As Integer, ByVal value1 As Byte, ByVal value2 As Byte, ByVal text As String, Optional ByVal force As Boolean = False) As Boolean
            Return PacketEncoder.SetValue(address, value1, value2, text, force)
        End Function

        ''' <summary>
        ''' Each idle callback empties PacketEncoder's slots through ClearSlots.
        ''' </summary>
        Public Overrides Sub OnIdle()
            PacketEncoder.ClearSlots()
        End Sub

        ''' <summary>
        ''' items is ByRef, so FillSnapshot may replace the caller's array. The count it returns is
        ''' passed straight back.
        ''' </summary>
        Public Overrides Function GetItems(ByRef items() As BelrebexDevice.ChannelUpdate) As Integer

            Return PacketEncoder.FillSnapshot(items)

        End Function


        ''' <summary>
        ''' The detection routines use this for cells 1, 7, 8, 17, 18, 29 and 900 onward, keeping
        ''' results in ByteCV1. They pass doWrite True when they put a held value back or test a
        ''' changed one.
        ''' </summary>
        Public Overrides Function OnReadRegister(ByVal index As Integer, ByRef value As Byte, Optional ByVal doWrite As Boolean = False, Optional ByVal skipVerify As Boolean = False, Optional ByVal retries As Integer = 0) As Boolean

            Return PacketEncoder.TryReadCell(index, value, doWrite, skipVerify, retries)

        End Function


        ''' <summary>
        ''' The detection routines call this with doWrite False to fill ByteCV for cells 1 to 4, 41,
        ''' 101 to 105 and 900 onward, and with doWrite True to put cell 3 back.
        ''' </summary>
        Public Overrides Function OnWriteRegister(ByVal index As Integer, ByRef value As Byte, Optional ByVal doWrite As Boolean = False, Optional ByVal skipVerify As Boolean = False, Optional ByVal retries As Integer = 0) As Boolean

            Return PacketEncoder.TryWriteCell(index, value, doWrite, skipVerify, retries)

        End Function

        ''' <summary>
        ''' The record is ByRef. Callers pass False to obtain the current record and True to send a
        ''' test record, then read the fields back to compare with what they sent.
        ''' </summary>
        Public Overrides Function OnRecordChanged(ByRef record As ConfigBlock.ChannelConfig, ByVal doWrite As Boolean) As Boolean

            Return PacketEncoder.ApplyRecord(record, doWrite)

        End Function

        ''' <summary>
        ''' result is ByRef, so whatever TryEncodeFrame stores there reaches the caller along with
        ''' its success flag.
        ''' </summary>
        Public Overrides Function OnPacketReceived(ByVal command As Byte, ByRef result As Byte, ByVal arg1 As Byte, ByVal arg2 As Byte, ByVal arg3 As Byte) As Boolean

            Return PacketEncoder.TryEncodeFrame(command, result, arg1, arg2, arg3)

        End Function

        ''' <summary>
        ''' The buffer goes to ValidateFrame as is, and its verdict is the return value.
        ''' </summary>
        Public Overrides Function OnBufferReceived(ByVal BytePar() As Byte) As Boolean

            Return PacketEncoder.ValidateFrame(BytePar)
        End Function

        ''' <summary>
        ''' Returns an address and an address-type code: 2 for results taken from the record or cell
        ''' 3, 3, 7 and 17 for the cell 1/2 hundreds form, and 9, 10, 12 and 13 for the cell 29
        ''' forms. It returns False when cell 41 holds 3 or a value above 5, when cell 41 is 4 and
        ''' cell 3 is above 112, or when neither the record nor cell 29 can be read.
        ''' </summary>
        Public Overrides Function TryReadCounter(ByRef address As Integer, ByRef addressType As Byte) As Boolean
            Dim tmpByte As Byte
            Dim highByte As Byte
            Dim lowByte As Byte
            Dim cv29 As Byte
            Dim response As Boolean
            Dim cv41 As Byte
            Dim cv3 As Byte
            Dim config As ConfigBlock.ChannelConfig

            ' Whether the SX1 record can be read decides between the cell 41 path and the path
            ' that uses only cell 29.
            config = New ConfigBlock.ChannelConfig

            If PacketEncoder.ApplyRecord(config, False) Then

                ' Cell 41 selects the addressing scheme. If it cannot be fetched, control goes to
                ' the cell 29 check in the Else branch.
                If PacketEncoder.TryWriteCell(41, cv41, False, False, 0) Then

                    Select Case cv41

                        Case 0

                            ' Value 0 takes the first record field as a plain address of type 2.
                            address = config.ProbeX
                            addressType = 2
                            Return True

                        Case 1

                            ' Value 1 checks cell 102: 220 takes the address from cell 3, and any
                            ' other value takes it from the record's first field. The result flags
                            ' of these fetches are not checked.
                            PacketEncoder.TryWriteCell(102, lowByte, False, False, 0)

                            If lowByte = 220 Then

                                PacketEncoder.TryWriteCell(3, cv3, False, False, 0)
                                address = cv3
                                addressType = 2
                                Return True
                            Else

                                address = config.ProbeX
                                addressType = 2

                                Return True
                            End If

                        Case 2

                            PacketEncoder.TryReadCell(29, cv29, False, False, 0)

                            ' This branch picks types 12 and 13 from CV29 value 2, like the other
                            ' DCC branches.
                            If (cv29 And 2) = 2 Then

                                ' Bit value 32 selects the long form built from cells 17 and 18;
                                ' without it, cell 1 alone is the address.
                                If (cv29 And 32) = 32 Then

                                    PacketEncoder.TryReadCell(17, highByte, False, False, 0)
                                    PacketEncoder.TryReadCell(18, lowByte, False, False, 0)

                                    ' Example: highByte 195 and lowByte 210 give (195 - 192) * 256
                                    ' + 210 = 978. The subtraction runs in Integer, so a highByte
                                    ' below 192 gives a negative address rather than an overflow.
                                    address = (highByte - 192) * 256 + lowByte
                                    addressType = 13
                                Else

                                    PacketEncoder.TryReadCell(1, tmpByte, False, False, 0)
                                    address = tmpByte
                                    addressType = 12
                                End If
                            Else

                                ' Without bit value 2, the same long/short split yields types 10
                                ' and 9 instead of 13 and 12.
                                If (cv29 And 32) = 32 Then

                                    PacketEncoder.TryReadCell(17, highByte, False, False, 0)
                                    PacketEncoder.TryReadCell(18, lowByte, False, False, 0)

                                    address = (highByte - 192) * 256 + lowByte
                                    addressType = 10

                                Else

                                    PacketEncoder.TryReadCell(1, tmpByte, False, False, 0)
                                    address = tmpByte
                                    addressType = 9
                                End If
                            End If

                            ' All four sub-branches reach this return, so value 2 always reports
                            ' success once cell 41 was read.
                            Return True

                        Case 4

                            ' Value 4 branches on cell 3. Values 0 and 112 use the hundreds form
                            ' with types 17 and 7, and 1 to 111 is itself the address. Anything
                            ' above 112 leaves the inner Select, and the method ends with response
                            ' still False.
                            PacketEncoder.TryWriteCell(3, cv3, False, False, 0)
                            Select Case cv3
                                Case 0

                                    PacketEncoder.TryWriteCell(1, lowByte, False, False, 0)
                                    PacketEncoder.TryWriteCell(2, highByte, False, False, 0)
                                    ' Cell 2 counts hundreds and cell 1 units: cell 2 = 12 and
                                    ' cell 1 = 34 give 12 * 100 + 34 = 1234.
                                    address = highByte * 100 + lowByte
                                    addressType = 17
                                    Return True
                                Case 112

                                    PacketEncoder.TryWriteCell(1, lowByte, False, False, 0)
                                    PacketEncoder.TryWriteCell(2, highByte, False, False, 0)
                                    address = highByte * 100 + lowByte
                                    addressType = 7
                                    Return True
                                Case 1 To 111

                                    address = cv3
                                    addressType = 2
                                    Return True
                                Case Else
                                    Exit Select
                            End Select


                        Case 5

                            ' Value 5 uses the same hundreds form as cell 3 = 0 under value 4, but
                            ' reports type 3.
                            PacketEncoder.TryWriteCell(1, lowByte, False, False, 0)
                            PacketEncoder.TryWriteCell(2, highByte, False, False, 0)
                            address = highByte * 100 + lowByte
                            addressType = 3

                            Return True

                        ' Value 3 and any other unlisted value assign nothing and fall through to
                        ' the final return of False.
                        Case 3

                        Case Else

                    End Select

                Else

                    ' Without cell 41, cell 29 decides. If bit value 4 is set or the read fails,
                    ' the record's first field is used as type 2.
                    If PacketEncoder.TryReadCell(29, cv29, False, False, 0) Then

                        If (cv29 And 4) = 0 Then

                            ' Same four-way split on bit values 2 and 32 as under cell 41 value 2.
                            If (cv29 And 2) = 2 Then

                                If (cv29 And 32) = 32 Then

                                    PacketEncoder.TryReadCell(17, highByte, False, False, 0)
                                    PacketEncoder.TryReadCell(18, lowByte, False, False, 0)

                                    address = (highByte - 192) * 256 + lowByte
                                    addressType = 13


                                Else

                                    PacketEncoder.TryReadCell(1, tmpByte, False, False, 0)
                                    address = tmpByte
                                    addressType = 12

                                End If
                            Else

                                If (cv29 And 32) = 32 Then

                                    PacketEncoder.TryReadCell(17, highByte, False, False, 0)
                                    PacketEncoder.TryReadCell(18, lowByte, False, False, 0)

                                    address = (highByte - 192) * 256 + lowByte
                                    addressType = 10

                                Else

                                    PacketEncoder.TryReadCell(1, tmpByte, False, False, 0)
                                    address = tmpByte
                                    addressType = 9

                                End If

                            End If

                            Return True

                        Else

                            address = config.ProbeX
                            addressType = 2

                            Return True

                        End If


                    Else

                        address = config.ProbeX
                        addressType = 2

                        Return True

                    End If

                End If

            Else

                ' With no SX1 record, only cell 29 can supply an address; if that read fails too,
                ' the routine reports failure.
                If PacketEncoder.TryReadCell(29, cv29, False, False, 0) Then

                    If (cv29 And 2) = 2 Then

                        If (cv29 And 32) = 32 Then

                            PacketEncoder.TryReadCell(17, highByte, False, False, 0)
                            PacketEncoder.TryReadCell(18, lowByte, False, False, 0)

                            address = (highByte - 192) * 256 + lowByte
                            addressType = 13

                        Else

                            PacketEncoder.TryReadCell(1, tmpByte, False, False, 0)
                            address = tmpByte
                            addressType = 12

                        End If
                    Else

                        If (cv29 And 32) = 32 Then

                            PacketEncoder.TryReadCell(17, highByte, False, False, 0)
                            PacketEncoder.TryReadCell(18, lowByte, False, False, 0)

                            address = (highByte - 192) * 256 + lowByte
                            addressType = 10

                        Else

                            PacketEncoder.TryReadCell(1, tmpByte, False, False, 0)
                            address = tmpByte
                            addressType = 9

                        End If

                    End If

                    Return True

                Else

                    Return False

                End If

            End If

            ' Reached only from the cell 41 cases that assign nothing. response is never set, so
            ' this returns False.
            Return response
        End Function

        ''' <summary>
        ''' Clears every output, then sets caps and info from three probes in order: the SX1 record,
        ''' DCC cells 8 and 29, and finally the identity bytes from whichever scheme was found.
        ''' Returns True when caps ends with at least one flag.
        ''' </summary>
        Public Overrides Function OnStatusQuery(ByRef manufacturer As Byte, ByRef version As Byte, ByRef sx2Param105 As Byte, ByRef sx2Param102 As Byte, ByRef caps As ProgCap, ByRef info As DeviceInfo) As Boolean

            Dim response As Boolean

            Dim cv8 As Byte
            Dim newCv29 As Byte
            Dim cv29 As Byte
            Dim cv102 As Byte
            Dim cv41 As Byte

            manufacturer = 0
            version = 0
            sx2Param105 = 0
            sx2Param102 = 0

            caps = ProgCap.NONE
            info = 0


            Dim config As ConfigBlock.ChannelConfig

            config = New ConfigBlock.ChannelConfig

            ' A readable record marks SX1 read, write and standard support. Cell 41 then separates
            ' devices that also answer the SX2 cells from plain SX1 ones.
            If PacketEncoder.ApplyRecord(config, False) Then

                caps = caps Or ProgCap.SX1_STANDARD
                info = info Or DeviceInfo.SX_WRITE
                info = info Or DeviceInfo.SX_READ

                If PacketEncoder.TryWriteCell(41, cv41, False, False, 0) Then

                    caps = caps Or ProgCap.SX1_ENHANCED Or ProgCap.SX2_PARAM

                    ' Cell 102 equal to 220 adds the LOCO pair and any other value adds the EXT
                    ' pair. If cell 102 cannot be fetched, neither pair is set.
                    If PacketEncoder.TryWriteCell(102, cv102, False, False, 0) Then

                        If cv102 <> 220 Then

                            info = info Or DeviceInfo.EXT_DECODER
                            info = info Or DeviceInfo.EXT_PARAMS
                        Else

                            info = info Or DeviceInfo.LOCO_DECODER
                            info = info Or DeviceInfo.LOCO_PARAMS

                        End If

                    End If
                Else

                    ' Without cell 41, a test record is written and its echoed fields inspected.
                    ' If writing 1, 1, 1 into the last three fields leaves them at 1, a second
                    ' write of 7, 7, 4 follows, and SX1_ENHANCED is set when that echo differs. If
                    ' the first echo already differs, SX1_ENHANCED is set at once.
                    Dim probe As ConfigBlock.ChannelConfig

                    probe.ProbeX = 0
                    probe.ProbeY = 1
                    probe.ProbeZ = 1
                    probe.ProbeA = 1
                    probe.ProbeB = 1

                    If PacketEncoder.ApplyRecord(probe, True) Then

                        If probe.ProbeZ = 1 And probe.ProbeA = 1 And probe.ProbeB = 1 Then

                            probe.ProbeZ = 7
                            probe.ProbeA = 7
                            probe.ProbeB = 4

                            If PacketEncoder.ApplyRecord(probe, True) Then

                                If probe.ProbeZ <> 7 Or probe.ProbeA <> 7 Or probe.ProbeB <> 4 Then

                                    caps = caps Or ProgCap.SX1_ENHANCED
                                End If

                            End If
                        Else

                            caps = caps Or ProgCap.SX1_ENHANCED
                        End If

                    End If

                    ' Writes back the record read at the start, after the probes, whatever their
                    ' outcome.
                    PacketEncoder.ApplyRecord(config, True)

                End If

            End If


            ' A readable cell 8 marks DCC CV support and DCC read. Cell 29 is then tested bit by
            ' bit.
            If PacketEncoder.TryReadCell(8, cv8, False, False, 0) Then

                caps = caps Or ProgCap.DCC_CV
                info = info Or DeviceInfo.DCC_READ

                If PacketEncoder.TryReadCell(29, cv29, False, False, 0) Then

                    ' Bit value 2 already present counts as support. Otherwise cell 29 is written
                    ' with the bit added, and the value left in newCv29 is checked.
                    If (cv29 And 2) = 2 Then

                        info = info Or DeviceInfo.DCC_SPEED_STEPS Or DeviceInfo.DCC_128_STEPS
                    Else

                        ' Example: cv29 = 4 gives newCv29 = 6 for this test write.
                        newCv29 = cv29 Or 2

                        PacketEncoder.TryReadCell(29, newCv29, True, False, 0)

                        If (newCv29 And 2) = 2 Then

                            info = info Or DeviceInfo.DCC_SPEED_STEPS Or DeviceInfo.DCC_128_STEPS
                        End If

                    End If


                    ' Same test for bit value 32. It is built from the original cv29, so only one
                    ' test bit is added per write; cv29 = 4 writes 36.
                    If (cv29 And 32) = 32 Then

                        info = info Or DeviceInfo.DCC_LONG_ADDRESS
                    Else

                        newCv29 = cv29 Or 32

                        PacketEncoder.TryReadCell(29, newCv29, True, False, 0)

                        If (newCv29 And 32) = 32 Then

                            info = info Or DeviceInfo.DCC_LONG_ADDRESS
                        End If

                    End If

                    ' newCv29 is assigned only when a test write was made, and then holds at least
                    ' 2. So this condition puts the original cv29 back after any test; when both
                    ' bits were already set it stays 0 and nothing is written.
                    If newCv29 Then

                        PacketEncoder.TryReadCell(29, cv29, True, False, 0)
                    End If

                    ' Long address and speed steps together add the extended and full flags.
                    If (info And (DeviceInfo.DCC_LONG_ADDRESS Or DeviceInfo.DCC_SPEED_STEPS)) = (DeviceInfo.DCC_LONG_ADDRESS Or DeviceInfo.DCC_SPEED_STEPS) Then

                        info = info Or DeviceInfo.DCC_EXTENDED Or DeviceInfo.DCC_FULL

                    End If

                End If

            End If
            ' Identity comes from SX2 cells 101, 102, 103 and 105 when SX2 was found. Otherwise it
            ' comes from DCC cells 8 and 7, and otherwise a fixed manufacturer value is used for
            ' SX1 enhanced; the outputs not set stay 0.
            If caps And ProgCap.SX2_PARAM Then

                PacketEncoder.TryWriteCell(101, manufacturer, False, False, 0)
                PacketEncoder.TryWriteCell(102, sx2Param102, False, False, 0)
                PacketEncoder.TryWriteCell(103, version, False, False, 0)
                PacketEncoder.TryWriteCell(105, sx2Param105, False, False, 0)

            Else

                If caps And ProgCap.DCC_CV Then

                    PacketEncoder.TryReadCell(8, manufacturer, False, False, 0)
                    PacketEncoder.TryReadCell(7, version, False, False, 0)

                Else

                    If caps And ProgCap.SX1_ENHANCED Then

                        manufacturer = 97
                    End If

                End If
            End If

            If caps = ProgCap.NONE Then

                response = False
            Else

                response = True
            End If


            Return response
        End Function

        ''' <summary>
        ''' Full detection: fills address, addressType, progType, identity bytes, up to three slot
        ''' id/value pairs, caps and info. It returns True only when an addressType was settled.
        ''' Cells fetched through OnWriteRegister land in ByteCV and those through OnReadRegister in
        ''' ByteCV1, each indexed by cell number, so later steps reuse values without fetching
        ''' again.
        ''' </summary>
        Public Overrides Function OnConfigQuery(ByRef address As Integer, ByRef addressType As Byte, ByRef progType As ProgCap, ByRef hasSlots As Boolean, ByRef manufacturer As Byte, ByRef version As Byte, ByRef sx2Param105 As Byte, ByRef sx2Param102 As Byte, ByRef slotIds() As Byte, ByRef slotValues() As Byte, ByRef caps As ProgCap, ByRef info As DeviceInfo, ByVal skipSx2Probe As Boolean, Optional ByVal quiet As Boolean = False) As Boolean

            Dim ByteCV() As Byte, ByteCV1() As Byte
            Dim j As Integer
            Dim InitCV As Integer

            Dim config As ConfigBlock.ChannelConfig
            config = New ConfigBlock.ChannelConfig
            ' Both arrays run from 0 to 1024 and start zeroed, so a cell never fetched reads as 0
            ' in the tests below.
            ReDim ByteCV(1024)
            ReDim ByteCV1(1024)
            Dim sx2Found As Boolean
            sx2Found = False
            Dim sx2Missing As Boolean
            sx2Missing = False

            address = 0
            hasSlots = False
            addressType = 0
            progType = ProgCap.NONE
            manufacturer = 0
            version = 0
            sx2Param105 = 0
            sx2Param102 = 0

            ' Three slot entries, indexes 0 to 2, zeroed until the slot step fills them.
            ReDim slotIds(2)
            ReDim slotValues(2)

            caps = ProgCap.NONE

            info = 0

            ' Unless skipSx2Probe is set, cell 101 equal to 53 identifies SX2 up front: cells 102,
            ' 103 and 105 are fetched and the identity outputs set. A value of 0 marks SX2 as
            ' missing, which skips the later SX2 checks.
            If Not skipSx2Probe Then

                InitCV = 101
                If OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0) Then

                    If ByteCV(InitCV) = 53 Then

                        For InitCV = 102 To 103

                            OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0)
                        Next
                        InitCV = 105
                        OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0)

                        manufacturer = ByteCV(101)
                        sx2Param102 = ByteCV(102)
                        version = ByteCV(103)
                        sx2Param105 = ByteCV(105)
                        sx2Found = True
                        caps = caps Or ProgCap.SX2_PARAM
                        info = info Or DeviceInfo.SX_READ
                        info = info Or DeviceInfo.SX_WRITE

                    Else
                        If ByteCV(InitCV) = 0 Then

                            sx2Missing = True

                        End If
                    End If

                End If
            End If

            ' The 250 ms pause precedes the record read only when the early SX2 check did not
            ' match. With SX2 found, a readable record adds both SX1 flags.
            If Not sx2Found Then

                System.Threading.Thread.Sleep(250)

                If OnRecordChanged(config, False) Then

                    caps = caps Or ProgCap.SX1_STANDARD
                    info = info Or DeviceInfo.SX_READ
                    info = info Or DeviceInfo.SX_WRITE

                End If

            Else

                If OnRecordChanged(config, False) Then

                    caps = caps Or ProgCap.SX1_STANDARD Or ProgCap.SX1_ENHANCED

                End If

            End If

            ' A readable cell 29 sets DCC_CV and a fixed group of DCC info flags at once, without
            ' the per-bit write tests OnStatusQuery makes. The value stays in ByteCV1(29) for the
            ' address step.
            InitCV = 29

            If OnReadRegister(InitCV, ByteCV1(InitCV), False, False, 0) Then

                caps = caps Or ProgCap.DCC_CV
                info = info Or DeviceInfo.DCC_SPEED_STEPS Or DeviceInfo.DCC_FULL Or DeviceInfo.DCC_128_STEPS Or DeviceInfo.DCC_LONG_ADDRESS Or DeviceInfo.DCC_READ Or DeviceInfo.DCC_EXTENDED Or DeviceInfo.DCC_SPEED_STEPS

            End If

            ' Every later step needs at least one capability; with none, the query fails.
            If CBool(caps) Then

                ' Cell 101 is checked again here, which covers the case where skipSx2Probe
                ' bypassed the first check. A 0 now marks SX2 missing.
                If Not sx2Missing Then

                    InitCV = 101

                    If OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0) Then

                        If ByteCV(InitCV) > 0 Then

                            caps = caps Or ProgCap.SX2_PARAM

                        Else

                            sx2Missing = True
                        End If

                    End If

                End If

                ' Unless SX2 is marked missing, a readable cell 3 also counts as SX2 support. Its
                ' value stays in ByteCV(3) for the address cases.
                If Not sx2Missing Then

                    InitCV = 3
                    If OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0) Then

                        caps = caps Or ProgCap.SX2_PARAM
                    End If

                End If

                ' Identity is filled here only if the early check did not already fill it: SX2
                ' cells first, else DCC cells 7 and 8, else manufacturer 0 for a record-only
                ' device.
                If Not sx2Found Then

                    If (caps And ProgCap.SX2_PARAM) = ProgCap.SX2_PARAM Then

                        For InitCV = 101 To 103

                            OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0)
                        Next

                        InitCV = 105

                        OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0)

                        sx2Param102 = ByteCV(102)
                        manufacturer = ByteCV(101)
                        version = ByteCV(103)
                        sx2Param105 = ByteCV(105)

                    Else

                        If (caps And ProgCap.DCC_CV) = ProgCap.DCC_CV Then

                            For InitCV = 7 To 8

                                OnReadRegister(InitCV, ByteCV1(InitCV), False, False, 0)
                            Next
                            version = ByteCV1(7)
                            manufacturer = ByteCV1(8)
                        Else

                            If (caps And ProgCap.SX1_STANDARD) = ProgCap.SX1_STANDARD Then

                                manufacturer = 0
                            End If

                        End If

                    End If

                End If


                ' SX2 step: progType starts as SX2_PARAM, and cell 41 picks the address scheme
                ' much as in TryReadCounter.
                If (caps And ProgCap.SX2_PARAM) = ProgCap.SX2_PARAM Then

                    progType = ProgCap.SX2_PARAM
                    InitCV = 41

                    If OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0) Then

                        ' For cell 41 values 0 and 1 on a device with no SX1 record, cell 3 is
                        ' fetched, sent back with the same value, and cell 41 fetched again. The
                        ' second Select therefore sees a fresh value, and InitCV is 41 again on
                        ' every path into it.
                        Select Case ByteCV(InitCV)

                            Case 0
                                If (caps And ProgCap.SX1_STANDARD) <> ProgCap.SX1_STANDARD Then

                                    InitCV = 3
                                    OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0)
                                    OnWriteRegister(InitCV, ByteCV(InitCV), True, False, 0)

                                    InitCV = 41
                                    OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0)
                                End If

                            Case 1
                                If (caps And ProgCap.SX1_STANDARD) <> ProgCap.SX1_STANDARD Then

                                    InitCV = 3
                                    OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0)
                                    OnWriteRegister(InitCV, ByteCV(InitCV), True, False, 0)

                                    InitCV = 41
                                    OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0)
                                End If

                        End Select

                        Select Case ByteCV(InitCV)

                            Case 0
                                info = info Or DeviceInfo.LOCO_DECODER
                                info = info Or DeviceInfo.LOCO_PARAMS

                                addressType = 2
                                progType = ProgCap.SX1_STANDARD
                                ' Value 0 takes the record's first field as type 2 with
                                ' SX1_STANDARD as progType; anything above 111 fails the whole
                                ' query.
                                address = config.ProbeX

                                If address > 111 Then
                                    Return False
                                End If

                            Case 1

                                ' &H66 and &HDC are cell 102 and value 220, the same test as in
                                ' TryReadCounter. A match takes the address from cell 3; otherwise
                                ' the record field is used with SX1_STANDARD as progType.
                                If ByteCV(&H66) = &HDC Then

                                    info = info Or DeviceInfo.LOCO_DECODER
                                    info = info Or DeviceInfo.LOCO_PARAMS
                                    addressType = 2
                                    address = ByteCV(3)

                                    If address > 111 Then
                                        Return False
                                    End If
                                Else

                                    info = info Or DeviceInfo.EXT_DECODER
                                    info = info Or DeviceInfo.EXT_PARAMS

                                    addressType = 2
                                    progType = ProgCap.SX1_STANDARD
                                    address = config.ProbeX
                                    If address > 111 Then
                                        Return False
                                    End If
                                End If

                            ' Value 2 sets only info flags and leaves addressType 0, so the DCC
                            ' step below may still supply an address.
                            Case 2

                                info = info Or DeviceInfo.EXT_DECODER
                                info = info Or DeviceInfo.EXT_PARAMS
                            Case 4
                                info = info Or DeviceInfo.EXT_DECODER
                                info = info Or DeviceInfo.EXT_PARAMS

                                ' Cell 3 picks the form: 0 gives type 17 and &H70, which is 112,
                                ' gives type 7, both in the hundreds form. 1 to &H6F, which is
                                ' 111, is itself the address; any other value leaves addressType
                                ' 0.
                                Select Case ByteCV(3)

                                    Case 0
                                        addressType = 17
                                        For InitCV = 1 To 2

                                            OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0)
                                        Next
                                        ' Example: cell 1 = 34 and cell 2 = 12 give 1234. Since
                                        ' each cell can reach 255, values up to 25755 can arise,
                                        ' and those above 9999 fail the query.
                                        address = ByteCV(2) * 100 + ByteCV(1)
                                        If address > 9999 Then
                                            Return False
                                        End If
                                    Case &H70


                                        addressType = 7
                                        For InitCV = 1 To 2

                                            OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0)
                                        Next

                                        address = ByteCV(2) * 100 + ByteCV(1)
                                        If address > 9999 Then
                                            Return False
                                        End If

                                    Case 1 To &H6F

                                        addressType = 2
                                        address = ByteCV(3)
                                        If address > 111 Then
                                            Return False
                                        End If
                                    Case Else

                                End Select
                            Case 5
                                info = info Or DeviceInfo.LOCO_DECODER
                                info = info Or DeviceInfo.LOCO_PARAMS
                                ' Value 5 uses the same hundreds form and limit as cell 3 = 0,
                                ' with type 3 and the LOCO flags.
                                addressType = 3

                                For InitCV = 1 To 2
                                    OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0)
                                Next

                                address = ByteCV(2) * 100 + ByteCV(1)
                                If address > 9999 Then
                                    Return False
                                End If

                            ' Value 3 and any other value leave addressType 0 for the DCC step.
                            Case 3

                            Case Else
                        End Select
                    Else

                        ' If cell 41 cannot be fetched, cell 3 is the address as type 2, capped at
                        ' 111.
                        addressType = 2
                        address = ByteCV(3)

                        If address > 111 Then
                            Return False
                        End If
                    End If

                    ' Slot j uses cells 900 + 40j and 901 + 40j; for example, j = 1 fetches 940
                    ' and 941. A failed fetch stops that pair, but the pair is still copied from
                    ' ByteCV, so unfetched cells give 0. Any nonzero id sets hasSlots.
                    For j = 0 To 2

                        For InitCV = 900 + j * 40 To (901 + j * 40)

                            If OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0) Then
                            Else

                                Exit For
                            End If

                        Next

                        slotIds(j) = ByteCV(900 + j * 40)
                        slotValues(j) = ByteCV(901 + j * 40)

                        If slotIds(j) > 0 Then

                            hasSlots = True
                        End If
                    Next

                    ' With no slot ids, cell 4 counts as a slot when it lies from 1 to 111 and
                    ' differs from cell 3.
                    If Not hasSlots Then
                        InitCV = 4

                        If OnWriteRegister(InitCV, ByteCV(InitCV), False, False, 0) Then
                            If ByteCV(InitCV) > 0 And ByteCV(InitCV) + 0 <> ByteCV(3) And ByteCV(InitCV) <= 111 Then

                                hasSlots = True
                            End If
                        End If
                    End If
                End If

                ' DCC step: runs only when the SX2 step settled no address type. It reuses
                ' ByteCV1(29) from the capability check and applies the same four-way split as
                ' TryReadCounter.
                If addressType = 0 And (caps And ProgCap.DCC_CV) = ProgCap.DCC_CV Then

                    progType = ProgCap.DCC_CV

                    If (ByteCV1(29) And 2) = 2 Then

                        If (ByteCV1(29) And 32) = 32 Then
                            addressType = 13

                            For InitCV = 17 To 18

                                OnReadRegister(InitCV, ByteCV1(InitCV), False, False, 0)
                            Next
                            ' The highest accepted long address is 10239, reached with cell 17 =
                            ' 231 and cell 18 = 255: 39 * 256 + 255. Short addresses are capped at
                            ' 127.
                            address = (ByteCV1(17) - 192) * 256 + ByteCV1(18)

                            If address > 10239 Then
                                Return False
                            End If
                        Else
                            addressType = 12


                            InitCV = 1

                            OnReadRegister(InitCV, ByteCV1(InitCV), False, False, 0)

                            address = ByteCV1(1)

                            If address > 127 Then
                                Return False
                            End If
                        End If
                    Else

                        If (ByteCV1(29) And 32) = 32 Then
                            addressType = 10

                            For InitCV = 17 To 18

                                OnReadRegister(InitCV, ByteCV1(InitCV), False, False, 0)
                            Next
                            address = (ByteCV1(17) - 192) * 256 + ByteCV1(18)
                            If address > 10239 Then
                                Return False
                            End If

                        Else
                            addressType = 9


                            InitCV = 1

                            OnReadRegister(InitCV, ByteCV1(InitCV), False, False, 0)

                            address = ByteCV1(1)
                            If address > 127 Then
                                Return False
                            End If
                        End If

                    End If

                    ' Without SX2, slot pairs are fetched through OnReadRegister into ByteCV1,
                    ' using the same 900 + 40j layout and the same stop-on-failure rule.
                    If (caps And ProgCap.SX2_PARAM) = 0 Then

                        For j = 0 To 2


                            For InitCV = 900 + j * 40 To (901 + j * 40)

                                If OnReadRegister(InitCV, ByteCV1(InitCV), False, False, 0) = True Then

                                Else

                                    Exit For
                                End If

                            Next

                            slotIds(j) = ByteCV1(900 + j * 40)
                            slotValues(j) = ByteCV1(901 + j * 40)

                            If slotIds(j) > 0 Then

                                hasSlots = True
                            End If

                        Next

                    End If

                End If

                ' SX1 step: runs whenever the record was readable, and may replace an address
                ' found by the DCC step.
                If (caps And ProgCap.SX1_STANDARD) = ProgCap.SX1_STANDARD Then

                    Select Case addressType

                        Case 0

                            ' Type 0 falls back to the record's first field; the limit here is
                            ' 112.
                            addressType = 2
                            progType = ProgCap.SX1_STANDARD
                            address = config.ProbeX

                            If address > 112 Then
                                Return False
                            End If

                        Case 9, 12

                            ' And binds tighter than Or, so the ProbeX <= 103 test applies only to
                            ' the cell 1 = 3 case. Cell 1 above 127 or equal to 0 switches to SX1
                            ' by itself, and cell 1 = 3 switches only when the record is not
                            ' exactly 1, 1, 5, 4, 2.
                            If (caps And ProgCap.SX2_PARAM) <> ProgCap.SX2_PARAM Then
                                If ByteCV1(1) > 127 Or ByteCV1(1) = 0 Or (ByteCV1(1) = 3 And (config.ProbeX <> 1 Or config.ProbeY <> 1 Or config.ProbeZ <> 5 Or config.ProbeA <> 4 Or config.ProbeB <> 2)) And config.ProbeX <= 103 Then

                                    addressType = 2
                                    progType = ProgCap.SX1_STANDARD
                                    address = config.ProbeX

                                    If address > 112 Then
                                        Return False
                                    End If
                                End If

                            End If

                    End Select


                    Dim probe As ConfigBlock.ChannelConfig
                    Dim ok As Boolean

                    ' probe starts zeroed and is filled by the first successful record read in the
                    ' loop below.
                    probe = Nothing

                    ' Slots or an early SX2 match are enough to mark SX1 enhanced without probing.
                    ' progType moves from SX1_STANDARD to SX1_ENHANCED, and other progType values
                    ' stay.
                    If hasSlots Or sx2Found Then


                        caps = caps Or ProgCap.SX1_ENHANCED

                        If progType = ProgCap.SX1_STANDARD Then
                            progType = ProgCap.SX1_ENHANCED
                        End If

                    Else

                        Dim ctr As Integer


                        ctr = 0
                        ' Up to ten reads, each after a 500 ms pause, until Logger.OnRecordChanged
                        ' succeeds. ok is overwritten by the restore step, so the probes run even
                        ' if all ten reads fail.
                        Do

                            Threading.Thread.Sleep(500)

                            ok = Logger.OnRecordChanged(probe, False)
                            If ok Then
                                Exit Do
                            End If

                            ctr = ctr + 1

                            If ctr = 10 Then

                                Exit Do

                            End If

                        Loop

                        ' The first probe writes 0, 1, 0, 7, 2 and counts as enhanced if ProbeX
                        ' echoes as 0 while any of the last three fields differ. Otherwise a
                        ' second probe with 0, 1, 1, 1, 1 gets the same test.
                        probe.ProbeX = 0
                        probe.ProbeY = 1
                        probe.ProbeZ = 0
                        probe.ProbeA = 7
                        probe.ProbeB = 2

                        If Logger.OnRecordChanged(probe, True) Then

                            If probe.ProbeX = 0 And (probe.ProbeZ <> 0 Or probe.ProbeA <> 7 Or probe.ProbeB <> 2) Then

                                caps = caps Or ProgCap.SX1_ENHANCED

                                If progType = ProgCap.SX1_STANDARD Then
                                    progType = ProgCap.SX1_ENHANCED
                                End If
                            Else
                                probe.ProbeX = 0
                                probe.ProbeY = 1
                                probe.ProbeZ = 1
                                probe.ProbeA = 1
                                probe.ProbeB = 1

                                If Logger.OnRecordChanged(probe, True) Then

                                    If probe.ProbeX = 0 And (probe.ProbeZ <> 1 Or probe.ProbeA <> 1 Or probe.ProbeB <> 1) Then

                                        caps = caps Or ProgCap.SX1_ENHANCED
                                        If progType = ProgCap.SX1_STANDARD Then
                                            progType = ProgCap.SX1_ENHANCED
                                        End If

                                    End If
                                End If

                            End If

                        End If
                        ' Restores the record read at the start. If the write fails, it waits one
                        ' second and tries once more; ok keeps the first attempt's result.
                        probe.ProbeX = config.ProbeX
                        probe.ProbeY = config.ProbeY
                        probe.ProbeZ = config.ProbeZ
                        probe.ProbeA = config.ProbeA
                        probe.ProbeB = config.ProbeB

                        ok = Logger.OnRecordChanged(probe, True)
                        If ok Then

                        Else

                            Threading.Thread.Sleep(1000)

                            probe.ProbeX = config.ProbeX
                            probe.ProbeY = config.ProbeY
                            probe.ProbeZ = config.ProbeZ
                            probe.ProbeA = config.ProbeA
                            probe.ProbeB = config.ProbeB

                            Logger.OnRecordChanged(probe, True)
                        End If

                        ' Rewrites the address cells with doWrite True using the values already
                        ' held: cells 17 and 18, or cell 1, for DCC, and cell 3 for SX2. In the
                        ' long case each write runs only while ok holds, so a failed restore skips
                        ' both; SX1 progType values rewrite nothing.
                        Select Case progType

                            Case ProgCap.DCC_CV

                                If (ByteCV1(29) And 32) = 32 Then

                                    For InitCV = 17 To 18

                                        If ok Then

                                            ok = OnReadRegister(InitCV, ByteCV1(InitCV), True, False, 0)
                                        End If

                                    Next
                                Else

                                    InitCV = 1
                                    ok = OnReadRegister(InitCV, ByteCV1(InitCV), True, False, 0)
                                End If

                            Case ProgCap.SX2_PARAM

                                InitCV = 3
                                ok = OnWriteRegister(InitCV, ByteCV(InitCV), True, False, 0)

                        End Select

                    End If

                End If

                ' Success means some step set an address type; addresses above a step's limit have
                ' already returned False.
                If addressType = 0 Then

                    Return False
                Else

                    Return True
                End If

            Else

                Return False
            End If
        End Function
    End Class

End Module
