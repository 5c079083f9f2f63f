' Holds two classes that drive a decoder interface. Heartbeat turns a protocol number and a
' capability set into sequences of CV, parameter and record accesses through PacketEncoder. It
' also reads or writes a text name as a block of consecutive cells. DeviceLink owns a serial port:
' SX1_Connect opens and probes it, and StartWorker marks the link active and starts ReceiveLoop,
' which takes checksummed frames from ReadFrame under _syncRoot and passes them to ProcessMessage.
' The shared _isActive flag keeps that loop running; SX1_Disconnect clears it, closes the port,
' reports the collected slot and table data through BELREBEX and resets that state.
Partial Friend Module DeviceProtocol
#Region "Other Classes"
    Partial Friend NotInheritable Class Heartbeat
        Inherits ProgrammerBase

        ''' <summary>
        ''' Writes a new decoder address and the matching mode bits for the given protocol number;
        ''' capabilities selects the access kind within protocols 2/5 and 7/17. Results are combined
        ''' with the non-short-circuit And, so each later access still runs after one fails, and the
        ''' result is True only if every access folded into ok succeeded. Protocol numbers outside
        ''' the listed cases return True without touching the decoder.
        ''' </summary>
        Public Overrides Function OnCapabilityChanged(ByVal decoderaddress As Integer, ByVal protocol As Byte, ByVal capabilities As ProgCap, ByVal functions As ProgCap) As Boolean
            Dim myCV As Integer
            Dim myCVdata() As Byte
            Dim myCVverify() As Byte
            Dim ok As Boolean = True
            Dim myTempCVrecBELREBEX As ConfigBlock.ChannelConfig = Nothing

            ' Both buffers have 1025 entries so a CV or parameter number can be used directly as
            ' the index; each slot only carries the one value in transit for that number.
            ReDim myCVdata(1024)
            ReDim myCVverify(1024)

            Select Case protocol
                Case 2, 5
                    If capabilities = ProgCap.DCC_CV Or functions And Not functions Then
                        'Set to DCC Protocol
                        myCV = 29
                        ' Read-modify-write of CV29: the False call fetches the current byte into
                        ' myCVverify(29), the mask 0xDF clears bit 5 (0x20) and keeps the other
                        ' bits, and the True call sends the byte back. Example: 0x26 becomes 0x06.
                        ok = ok And PacketEncoder.TryReadCell(myCV, myCVverify(myCV), False, False, 0)
                        myCVverify(myCV) = CByte(myCVverify(myCV) And &HDF)
                        ok = ok And PacketEncoder.TryReadCell(myCV, myCVverify(myCV), True, False, 0)
                        'Change primary Address
                        myCV = 1
                        ' CByte raises an OverflowException for addresses above 255, so this path
                        ' only takes one-byte addresses.
                        myCVverify(myCV) = CByte(decoderaddress)
                        ok = ok And PacketEncoder.TryReadCell(myCV, myCVverify(myCV), True, False, 0)
                    End If
                    Select Case capabilities
                        Case ProgCap.SX1_STANDARD
                            ' The record is passed first with False and again with True after
                            ' ProbeX is set, so ProbeX is the only field changed between the two
                            ' calls.
                            ok = ok And PacketEncoder.ApplyRecord(myTempCVrecBELREBEX, False)

                            myTempCVrecBELREBEX.ProbeX = CByte(decoderaddress)
                            ok = ok And PacketEncoder.ApplyRecord(myTempCVrecBELREBEX, True)
                        Case ProgCap.SX2_PARAM
                            myCV = 3
                            ' Parameter 3 takes the raw address; parameters 4 and 7 follow, with 4
                            ' set to 1 for protocol 5 and to 0 otherwise.
                            myCVdata(myCV) = CByte(decoderaddress)
                            ok = ok And PacketEncoder.TryWriteCell(myCV, myCVdata(myCV), True, False, 0)
                            If protocol = 5 Then ' DCC 14 Mode
                                myCV = 4
                                myCVdata(myCV) = CByte(1)
                                ok = ok And PacketEncoder.TryWriteCell(myCV, myCVdata(myCV), True, False, 0)
                                myCV = 7
                                myCVdata(myCV) = CByte(0)
                                ok = ok And PacketEncoder.TryWriteCell(myCV, myCVdata(myCV), True, False, 0)
                            Else ' DCC 28-128 Mode
                                myCV = 4
                                myCVdata(myCV) = CByte(0)
                                PacketEncoder.TryWriteCell(myCV, myCVdata(myCV), True, False, 0)
                                myCV = 7
                                myCVdata(myCV) = CByte(0)
                                PacketEncoder.TryWriteCell(myCV, myCVdata(myCV), True, False, 0)
                            End If
                        ' These capability values are accepted but change nothing.
                        Case ProgCap.SX1_ENHANCED
                        Case ProgCap.DCC_RCN213
                        Case ProgCap.CVtrib
                        Case ProgCap.AVR_CV
                    End Select
                Case 7, 17
                    Select Case capabilities
                        Case ProgCap.SX2_PARAM
                            myCV = 1
                            ' The address is split in decimal: parameter 1 takes the last two
                            ' digits and parameter 2 the hundreds. Example: 1234 gives 34 and 12.
                            ' From 25600 upward the second part overflows CByte.
                            myCVdata(myCV) = CByte(decoderaddress Mod 100)
                            myCV = 2
                            myCVdata(myCV) = CByte(decoderaddress \ 100)
                            myCV = 3
                            ' Parameter 3 is 0x70 for protocol 7 and 0 for 17; the loop below
                            ' sends parameters 1, 2 and 3 in that order.
                            If protocol = 7 Then
                                myCVdata(myCV) = &H70
                            Else
                                myCVdata(myCV) = CByte(0)
                            End If
                            For myCV = 1 To 3
                                ok = ok And PacketEncoder.TryWriteCell(myCV, myCVdata(myCV), True, False, 0)
                            Next
                        Case ProgCap.DCC_CV
                            'Set to DCC Protocol
                            myCV = 29
                            ok = ok And PacketEncoder.TryReadCell(myCV, myCVverify(myCV), False, False, 0)
                            ' Here bit 5 of CV29 is set rather than cleared, the opposite of the
                            ' 2/5 branch; the other bits are kept.
                            myCVverify(myCV) = CByte(myCVverify(myCV) Or &H20)
                            ok = ok And PacketEncoder.TryReadCell(myCV, myCVverify(myCV), True, False, 0)
                            'Change primary Address
                            myCV = 17
                            ' Long address form: CV17 gets the high byte plus 0xC0 and CV18 the
                            ' low byte. Example: 1234 = 0x04D2 gives CV17 = 0xC4 and CV18 = 0xD2.
                            ' From 16384 upward the sum passes 255 and CByte overflows.
                            myCVverify(myCV) = CByte(decoderaddress \ &H100 + &HC0)
                            myCV = 18
                            myCVverify(myCV) = CByte(decoderaddress Mod 256)
                            For myCV = 17 To 18
                                ok = ok And PacketEncoder.TryReadCell(myCV, myCVverify(myCV), True, False, 0)
                            Next
                    End Select
                Case 3, 6
                    ' Unlike 7/17, this branch ignores capabilities and always writes the decimal
                    ' split with 0x70 in parameter 3 before it writes parameters 4 and 7.
                    myCV = 1
                    myCVdata(myCV) = CByte(decoderaddress Mod 100)
                    myCV = 2
                    myCVdata(myCV) = CByte(decoderaddress \ 100)
                    myCV = 3
                    myCVdata(myCV) = &H70
                    For myCV = 1 To 3
                        ok = ok And PacketEncoder.TryWriteCell(myCV, myCVdata(myCV), True, False, 0)
                    Next
                    If protocol = 6 Then ' DCC 14 Mode
                        myCV = 4
                        myCVdata(myCV) = CByte(1)
                        ok = ok And PacketEncoder.TryWriteCell(myCV, myCVdata(myCV), True, False, 0)
                        myCV = 7
                        myCVdata(myCV) = CByte(0)
                        ok = ok And PacketEncoder.TryWriteCell(myCV, myCVdata(myCV), True, False, 0)
                    Else ' DCC 28-128 Mode
                        myCV = 4
                        myCVdata(myCV) = CByte(0)
                        PacketEncoder.TryWriteCell(myCV, myCVdata(myCV), True, False, 0)
                        myCV = 7
                        myCVdata(myCV) = CByte(0)
                        PacketEncoder.TryWriteCell(myCV, myCVdata(myCV), True, False, 0)
                    End If
                Case 9, 12, 15
                    ' A decoder that also speaks SX1 gets the address in its SX1 record too.
                    If (functions And ProgCap.SX1_STANDARD) <> 0 Then
                        ok = ok And PacketEncoder.ApplyRecord(myTempCVrecBELREBEX, False)
                        ' The SX1 record only takes addresses up to 103; larger ones put 1 in the
                        ' record, while CV1 below still gets the full address.
                        If decoderaddress <= 103 Then
                            myTempCVrecBELREBEX.ProbeX = CByte(decoderaddress)
                        Else
                            myTempCVrecBELREBEX.ProbeX = CByte(1)
                        End If
                        ok = ok And PacketEncoder.ApplyRecord(myTempCVrecBELREBEX, True)
                    End If

                    myCV = 29
                    ok = ok And PacketEncoder.TryReadCell(myCV, myCVverify(myCV), False, False, 0)
                    ' The mask 0xDD clears bits 5 and 1 of CV29; protocols 12 and 15 then set bit
                    ' 1 again, and protocol 9 leaves it clear. Example: 0x26 becomes 0x04 for
                    ' protocol 9 and 0x06 for 12 or 15.
                    myCVverify(myCV) = CByte(myCVverify(myCV) And &HDD)
                    If protocol <> 9 Then myCVverify(myCV) = CByte(myCVverify(myCV) Or &H2)
                    ok = ok And PacketEncoder.TryReadCell(myCV, myCVverify(myCV), True, False, 0)
                    'Change primary Address
                    myCV = 1
                    ' CV1 carries the short address, so CByte overflows above 255.
                    myCVverify(myCV) = CByte(decoderaddress)
                    ok = ok And PacketEncoder.TryReadCell(myCV, myCVverify(myCV), True, False, 0)
                ' Follows the 9/12/15 branch step for step but ends in the long address form: bit
                ' 5 of CV29 is forced on, and CV17/CV18 carry the address.
                Case 10, 13, 16
                    If (functions And ProgCap.SX1_STANDARD) <> 0 Then
                        ok = ok And PacketEncoder.ApplyRecord(myTempCVrecBELREBEX, False)
                        If decoderaddress <= 103 Then
                            myTempCVrecBELREBEX.ProbeX = CByte(decoderaddress)
                        Else
                            myTempCVrecBELREBEX.ProbeX = CByte(1)
                        End If
                        ok = ok And PacketEncoder.ApplyRecord(myTempCVrecBELREBEX, True)
                    End If

                    myCV = 29
                    ok = ok And PacketEncoder.TryReadCell(myCV, myCVverify(myCV), False, False, 0)
                    myCVverify(myCV) = CByte(myCVverify(myCV) And &HDD)
                    ' Protocols 13 and 16 set bit 1 and protocol 10 does not; bit 5 is set for all
                    ' three. Example: 0x06 becomes 0x04 and then 0x24 for protocol 10, or 0x26 for
                    ' 13 and 16.
                    If protocol <> 10 Then myCVverify(myCV) = CByte(myCVverify(myCV) Or &H2)
                    myCVverify(myCV) = CByte(myCVverify(myCV) Or &H20)
                    ok = ok And PacketEncoder.TryReadCell(myCV, myCVverify(myCV), True, False, 0)
                    'Change primary Address
                    myCV = 17
                    myCVverify(myCV) = CByte(decoderaddress \ &H100 + &HC0)
                    myCV = 18
                    myCVverify(myCV) = CByte(decoderaddress Mod 256)
                    ' The loop sends CV17 before CV18.
                    For myCV = 17 To 18
                        ok = ok And PacketEncoder.TryReadCell(myCV, myCVverify(myCV), True, False, 0)
                    Next
            End Select

            Return ok
        End Function

        ''' <summary>
        ''' Reads the inclusive range startaddress..endaddress one cell at a time, as registers for
        ''' DCC_CV or as parameters for SX2_PARAM, and decodes the bytes as text with code page
        ''' 20106. The trimmed text comes back through errtxt; a failed read or any other capability
        ''' leaves errtxt empty and returns False. Example: 10..19 reads ten cells into indices
        ''' 0..9.
        ''' </summary>
        Public Overrides Function sx1_readmem(ByVal cap As ProgCap, ByVal startaddress As Byte, ByVal endaddress As Byte, ByRef errtxt As String) As Boolean
            Dim myCVdata() As Byte
            Dim n As Integer

            ' An upper bound of end - start gives end - start + 1 slots, one for each cell in the
            ' inclusive range.
            ReDim myCVdata(CInt(endaddress - startaddress))

            Select Case cap
                Case ProgCap.DCC_CV
                    For n = 0 To CInt(endaddress - startaddress)
                        ' The first failing cell ends the whole read, and the bytes already read
                        ' are discarded.
                        If OnReadRegister(CInt(startaddress + n), myCVdata(n), False, False, 0) = False Then
                            errtxt = String.Empty
                            Return False
                        End If
                    Next
                    errtxt = Trim(System.Text.Encoding.GetEncoding(20106).GetString(myCVdata))
                    Return True
                Case ProgCap.SX2_PARAM
                    For n = 0 To CInt(endaddress - startaddress)
                        If OnReadParameter(CInt(startaddress + n), myCVdata(n), False, False, 0) = False Then
                            errtxt = String.Empty
                            Return False
                        End If
                    Next
                    errtxt = Trim(System.Text.Encoding.GetEncoding(20106).GetString(myCVdata))
                    Return True
                Case Else
                    errtxt = String.Empty
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' Writes outtxt into the inclusive cell range after trimming it and then cutting or
        ''' space-padding it to exactly one character per cell. Example: range 0..9 and Lok gives
        ''' Lok plus seven spaces, ten bytes. outtxt is ByVal, so the caller's string stays
        ''' unchanged.
        ''' </summary>
        Public Overrides Function OnNameReport(ByVal cap As ProgCap, ByVal startaddress As Byte, ByVal endaddress As Byte, ByVal outtxt As String) As Boolean
            Dim myCVdata() As Byte
            Dim n, i As Integer

            ReDim myCVdata(CInt(endaddress - startaddress))

            outtxt = Trim(outtxt)
            Dim le As Integer = outtxt.Length
            If le > CInt(endaddress - startaddress + 1) Then
                outtxt = Left(outtxt, CInt(endaddress - startaddress + 1))
            ElseIf le < CInt(endaddress - startaddress + 1) Then
                For i = outtxt.Length To CInt(endaddress - startaddress)
                    outtxt = outtxt & " "c
                Next
            End If
            ' The encoded bytes replace the buffer allocated above; the loops index it
            ' 0..end-start, so they rely on the encoding giving one byte per character.
            myCVdata = System.Text.Encoding.GetEncoding(20106).GetBytes(outtxt)
            Select Case cap
                Case ProgCap.DCC_CV
                    For n = 0 To CInt(endaddress - startaddress)
                        ' Uses the third argument True, the same form as the write-back steps in
                        ' OnCapabilityChanged; a failure stops the loop, and the cells already
                        ' sent keep their new values.
                        If OnReadRegister(CInt(startaddress + n), myCVdata(n), True, False, 0) = False Then
                            Return False
                        End If
                    Next
                    Return True
                Case ProgCap.SX2_PARAM
                    For n = 0 To CInt(endaddress - startaddress)
                        If OnReadParameter(CInt(startaddress + n), myCVdata(n), True, False, 0) = False Then
                            Return False
                        End If
                    Next
                    Return True
                Case Else
                    Return False
            End Select
        End Function

    End Class

    Partial Friend NotInheritable Class DeviceLink
        Inherits DeviceBase

#Region "Variables and Properties"

        ''' <summary>
        ''' Session object from Startup; it receives the collected data on disconnect, the balance
        ''' and running-state resets, and the rename when CTS drops.
        ''' </summary>
        Private WithEvents BELREBEX As BelrebexDevice
        Private _config As DecoderDataSetModule.SettingsStore

        Private WithEvents SX As SxDevice
        Private WithEvents ComPort As IO.Ports.SerialPort

        ''' <summary>
        ''' Shared run flag: ReceiveLoop runs while it is True, IsBusy reports it and SetBusy sets
        ''' it, always through Interlocked.
        ''' </summary>
        Private _isActive As Boolean
        Private _logger As LogCore.PacketDecoder
        Private _workerThread As Threading.Thread

        Private _contextRunner As ContextDispatch.ContextDispatchQueue

        ''' <summary>
        ''' Per-address state for 1..9999, which matches ComputeAddress mapping anything above 9999
        ''' to 0; the disconnect scan starts at 1, so index 0 is never reported.
        ''' </summary>
        Private _slots() As SlotState
        Private _counters() As UInteger
        Private _flags() As Boolean
        Private _mode As Byte
        ''' <summary>
        ''' 128 rows by 2 columns; disconnect copies column 1 of rows 0..111.
        ''' </summary>
        Private _table(,) As Byte
        ''' <summary>
        ''' ReceiveLoop holds this lock around each frame read and OnPinChanged holds it around the
        ''' disconnect, so the port is not closed while a frame is being read.
        ''' </summary>
        Private _syncRoot As Object

#End Region

        Public Sub New()
            MyBase.New()

            BELREBEX = Startup.GetSession()
            _config = New DecoderDataSetModule.SettingsStore

            SX = New SxDevice
            ComPort = New IO.Ports.SerialPort

            _logger = New LogCore.PacketDecoder
            _contextRunner = New ContextDispatch.ContextDispatchQueue
            ReDim _slots(9999)
            ReDim _counters(255)
            ReDim _flags(9999)
            ReDim _table(127, 1)
            _syncRoot = New Object
        End Sub

#Region "Public Methods"

        ''' <summary>
        ''' Returns True at once if the link is already active. Otherwise it sets fixed port
        ''' settings, opens the port, flushes it and runs TryDetect. Only a successful detection
        ''' starts the worker; every failure clears the busy flag and returns False, and a failed
        ''' detection also closes the port and marks the session as not running.
        ''' </summary>
        Public Overrides Function SX1_Connect(ByVal COM As String, ByVal baud As Integer) As Boolean
            If Threading.Interlocked.Read(_isActive) Then
                Return True
            End If

            Dim myPortsString As String

            Try
                ComPort.PortName = COM
                ComPort.BaudRate = 230400
                ComPort.Handshake = IO.Ports.Handshake.None
                ComPort.Parity = IO.Ports.Parity.None
                ComPort.DataBits = 8
                ComPort.StopBits = IO.Ports.StopBits.One
                ComPort.ReceivedBytesThreshold = 1
                myPortsString = "SX1 - " & ComPort.PortName & " (" & ComPort.BaudRate & ")"
                _logger.LogFrameText(myPortsString)
                ComPort.Open()
            Catch ex As Exception
                _logger.LogFrameText(ex.ToString)
                SetBusy(False)
                Return False
            End Try
            _logger.LogFrameText(ComPort.PortName & " OK.")

            FlushPort()

            _logger.LogFrameText("SX Initialisation...")

            If TryDetect() Then
                _logger.LogFrameText("OK.")
                StartWorker()
                Return True
            Else
                ComPort.Close()
                SetBusy(False)
                BELREBEX.SetIsRunning(False)
                _logger.LogFrameText("ERROR.")
                Return False
            End If
        End Function

        ''' <summary>
        ''' Clearing _isActive first makes ReceiveLoop leave its While at the next check. After that
        ''' the port is flushed and closed, the collected data is reported, and the slot and SX
        ''' state is reset.
        ''' </summary>
        Public Overrides Sub SX1_Disconnect()
            ' AutoCV holds one row per reported slot: the slot number, then Octet0, Octet7,
            ' Octet2, Octet3 and Octet4; j counts the filled rows, and unused rows stay zero.
            Dim AutoCV(9999, 5) As Integer
            Dim n, j As Integer
            Dim VerifyArray(111) As Byte

            j = 0
            n = 0

            BELREBEX.RaiseStarted()

            If CBool(_config.GetSettingValue("des.dir.auto.exist", False)) Then SetBusyState(False)

            SetBusy(False)
            _workerThread = Nothing

            FlushPort()

            Try
                ComPort.Close()
                _logger.LogFrameText(ComPort.PortName & " closed.")
            Catch ex As Exception
                _logger.LogFrameText(ex.ToString)
            End Try

            If CBool(_config.GetSettingValue("des.dir.man.auto", False)) Then
                For n = 1 To 9999
                    ' A slot qualifies when Octet0 is non-zero and at least one of the other four
                    ' octets is non-zero, tested through their bitwise Or. With the setting off,
                    ' AutoCV shrinks to a single zero row.
                    If _slots(n).Octet0 > 0 AndAlso (_slots(n).Octet7 Or _slots(n).Octet2 Or _slots(n).Octet3 Or _slots(n).Octet4) > 0 Then
                        Threading.Interlocked.Exchange(AutoCV(j, 0), n)
                        Threading.Interlocked.Exchange(AutoCV(j, 1), CInt(_slots(n).Octet0))
                        Threading.Interlocked.Exchange(AutoCV(j, 2), CInt(_slots(n).Octet7))
                        Threading.Interlocked.Exchange(AutoCV(j, 3), CInt(_slots(n).Octet2))
                        Threading.Interlocked.Exchange(AutoCV(j, 4), CInt(_slots(n).Octet3))
                        Threading.Interlocked.Exchange(AutoCV(j, 5), CInt(_slots(n).Octet4))
                        j += 1
                    End If
                Next
            Else
                ReDim AutoCV(0, 5)
            End If

            ' VerifyArray stays all zeros unless the verify setting is on.
            If CBool(_config.GetSettingValue("des.dir.auto.verify", False)) Then
                For n = 0 To 111
                    Threading.Interlocked.Exchange(VerifyArray(n), _table(n, 1))
                Next
            End If
            ' Both arrays are handed over before _slots is cleared below, so the receiver sees the
            ' collected values.
            BELREBEX.RaiseLayoutB(AutoCV, VerifyArray)

            ' Reset after reporting: a fresh _slots array, balance 0 for addresses 1..9999, and
            ' SX.WriteCell with 1 and 0 for cells 0..111.
            ReDim _slots(9999)
            For n = 1 To 9999
                BELREBEX.SetBalance(n, 0)
            Next
            For n = 0 To 111
                SX.WriteCell(CByte(n), 1, 0)
            Next
            BELREBEX.SetIsRunning(False)

        End Sub

        Public Overrides Function IsBusy() As Boolean
            Return CBool(Threading.Interlocked.Read(_isActive))
        End Function

        Public Overrides Sub SetBusy(ByVal value As Boolean)
            Threading.Interlocked.Exchange(_isActive, value)
        End Sub

#End Region

#Region "Private Methods"

        ''' <summary>
        ''' _isActive must already be True when the thread starts, because ReceiveLoop checks it
        ''' before its first pass and would end at once otherwise.
        ''' </summary>
        Private Sub StartWorker()
            SetBusy(True)
            SendStartCommand()
            QueryBlocks()
            SetBusy(True)
            _workerThread = New Threading.Thread(AddressOf ReceiveLoop)
            _workerThread.Start()
        End Sub

        ''' <summary>
        ''' A drop of CTS is taken as loss of track voltage. The teardown runs under _syncRoot, so
        ''' it waits until ReceiveLoop has finished any frame it is reading. The session is then
        ''' renamed with the same text ReceiveLoop uses.
        ''' </summary>
        Private Sub OnPinChanged(ByVal sender As Object, ByVal e As IO.Ports.SerialPinChangedEventArgs) Handles ComPort.PinChanged
            Dim New_txt As String
            _logger.LogFrameText("PIN_CHANGE " & e.EventType.ToString)

            If ComPort.IsOpen Then
                If Not ComPort.CtsHolding Then
                    _logger.LogFrameText("CTS = " & ComPort.CtsHolding)
                    _logger.LogFrameText("TrackVoltageOff.")
                    SyncLock _syncRoot
                        SX1_Disconnect()
                    End SyncLock
                    New_txt = "Gleisspannung aus"
                    BELREBEX.RenameAsync(New_txt)
                End If
            End If
        End Sub

#End Region

        ''' <summary>
        ''' XOR of every byte except the last, which is where a frame keeps its checksum. Example:
        ''' for 7D 05 D0 01 xx the result is 0x7D Xor 0x05 Xor 0xD0 Xor 0x01 = 0xA9, which is
        ''' compared with the fifth byte. The Byte loop counter suits these frames of at most 20
        ''' bytes.
        ''' </summary>
        Private Function ComputeChecksum(ByVal buffer() As Byte) As Byte
            Dim i As Byte
            Dim myCheckSum As Byte
            For i = 0 To CByte(UBound(buffer) - 1)
                myCheckSum = CByte(buffer(i) Xor myCheckSum)
            Next
            Return myCheckSum
        End Function

        ''' <summary>
        ''' ad1 is the high byte and ad2 the low byte; results above 9999 become 0 so they stay
        ''' inside _slots. Example: 0x12, 0x34 gives 4660; 0x27, 0x10 gives 10000 and therefore 0.
        ''' </summary>
        Private Function ComputeAddress(ByVal ad1 As Byte, ByVal ad2 As Byte) As Integer
            Dim myAddress As Integer = ad2 + (ad1 * 256)
            If myAddress > 9999 Then myAddress = 0
            Return myAddress
        End Function

        ''' <summary>
        ''' Worker thread body: while _isActive is True it takes _syncRoot and, if bytes are
        ''' waiting, reads one frame with a 500 ms timeout and passes it to ProcessMessage unless
        ''' ReadFrame returned 0xFF. The lock is released before each sleep so OnPinChanged can get
        ''' in.
        ''' </summary>
        Private Sub ReceiveLoop()

            'Created Buffer for SerialReads
            Dim SerialReadBuffer(20) As Byte
            Dim SerialWriteBuffer(1) As Byte
            Dim SerialReadCounter As Integer = 0
            Dim ba As Integer = 0

            SerialWriteBuffer(0) = &H4
            SerialWriteBuffer(1) = 0

            _logger.LogFrameText("Serial Thread started.")

            While CBool(Threading.Interlocked.Read(_isActive))
                SyncLock _syncRoot
                    If ComPort.IsOpen Then
                        ' If data avaiable Process transmission
                        Dim bytesAvailable As Integer = ComPort.BytesToRead
                        If bytesAvailable > 0 Then
                            If ReadFrame(SerialReadBuffer, 500) <> &HFF Then
                                ProcessMessage(SerialReadBuffer)
                            End If
                        End If
                    End If
                End SyncLock

                ' Sleep only for a short while to allow other threads to run
                Threading.Thread.Sleep(1)

                If ba > 0 Then
                    _logger.LogFrameText("TrackVoltageOff.")
                    SetBusyState(False)
                    SX1_Disconnect()
                    BELREBEX.RenameAsync("Gleisspannung aus")
                    Exit While
                End If

                ' Sleep only for a short while to allow other threads to run
                Threading.Thread.Sleep(1)
            End While
            _logger.LogFrameText("Serial Thread Ended.")
        End Sub

        ''' <summary>
        ''' Reads one frame: start byte 0x7D, a length byte, then the rest, ending in an XOR
        ''' checksum of all the bytes before it. On success inputData gets bytes 2 through length-2,
        ''' and the command byte at index 2 is returned. 0xFF means a timeout, a bad start byte, an
        ''' oversized length, a checksum mismatch or an exception.
        ''' </summary>
        Private Function ReadFrame(ByRef inputData() As Byte, ByVal timeOut As Integer) As Byte

            ' Static, so it keeps its value between calls: True means the previous call already
            ' consumed a 0x7D, which starts this frame.
            Static hasPushedByte As Boolean = False

            Dim readBuffer(20) As Byte
            Dim pushedBackData(0) As Byte
            Dim timeOutTime As Date
            Dim dataInterrupt As Integer
            Dim n As Integer

            If ComPort.IsOpen Then
                Try
                    If hasPushedByte Then
                        hasPushedByte = False
                        readBuffer(0) = &H7D
                    Else
                        timeOutTime = Now.AddMilliseconds(timeOut)
                        Do While ComPort.BytesToRead < 1
                            Threading.Thread.Sleep(0)
                            If timeOutTime < Now Then
                                _logger.LogFrameText("rx_ByteTimeout: No command byte received. Timeout " & CStr(timeOut) & " ms reached.")
                                Return &HFF
                            End If
                        Loop
                        ComPort.Read(readBuffer, 0, 1)
                        ' Bytes before a start byte are drained and logged as a dump. Reading
                        ' stops at the first 0x7D, which the Preserve drops from the dump and
                        ' hasPushedByte remembers.
                        If readBuffer(0) <> &H7D Then
                            dataInterrupt = ComPort.BytesToRead
                            ReDim pushedBackData(dataInterrupt)
                            pushedBackData(0) = readBuffer(0)
                            If dataInterrupt > 0 Then
                                For n = 1 To dataInterrupt
                                    ComPort.Read(pushedBackData, n, 1)
                                    If pushedBackData(n) = &H7D Then
                                        'we found the beginning of a packet in the middle of data
                                        hasPushedByte = True
                                        ReDim Preserve pushedBackData(n - 1)
                                        Exit For
                                    End If
                                Next
                            End If
                            _logger.LogFrameDump(pushedBackData)
                            Return &HFF
                        End If
                    End If

                    timeOutTime = Now.AddMilliseconds(timeOut)
                    ' The length byte and the three bytes after it must arrive within the timeout,
                    ' since a frame is at least five bytes long.
                    Do While ComPort.BytesToRead < 4
                        Threading.Thread.Sleep(0)
                        If timeOutTime < Now Then
                            ReDim pushedBackData(0)
                            pushedBackData(0) = readBuffer(0)
                            _logger.LogFrameDump(pushedBackData)
                            _logger.LogFrameText("rx_ByteTimeout: Command byte received. Timeout " & CStr(timeOut) & " ms reached.")
                            Return &HFF
                        End If
                    Loop
                    ComPort.Read(readBuffer, 1, 4)

                    ' A length byte up to 5 means a 5-byte frame, 6..20 fetches the remaining
                    ' length-5 bytes, and 21 or more drains what is waiting, logs it and fails.
                    ' Example: length 7 reads 2 more bytes, the checksum sits at index 6, and
                    ' inputData receives bytes 2..5 in indices 0..3.
                    dataInterrupt = 5
                    If readBuffer(1) > 5 Then
                        If readBuffer(1) < 21 Then
                            timeOutTime = Now.AddMilliseconds(timeOut)
                            Do While ComPort.BytesToRead < readBuffer(1) - 5
                                Threading.Thread.Sleep(0)
                                If timeOutTime < Now Then
                                    ReDim Preserve readBuffer(4)
                                    _logger.DecodeFrame(readBuffer)
                                    _logger.LogFrameText("rx_ByteTimeout: B Bytes received. Timeout " & CStr(timeOut) & " ms reached.")
                                    Return &HFF
                                End If
                            Loop
                            ComPort.Read(readBuffer, 5, readBuffer(1) - 5)
                            dataInterrupt = readBuffer(1)
                        Else
                            dataInterrupt = ComPort.BytesToRead
                            ReDim Preserve readBuffer(dataInterrupt + 4)
                            _logger.LogFrameDump(readBuffer)
                            Return &HFF
                        End If
                    End If

                    ' Trimming to the frame length puts the checksum in the last slot, the one
                    ' ComputeChecksum skips.
                    ReDim Preserve readBuffer(dataInterrupt - 1)
                    ReDim inputData(dataInterrupt - 4)
                    If readBuffer(dataInterrupt - 1) <> ComputeChecksum(readBuffer) Then
                        _logger.LogFrameDump(readBuffer)
                        ReadFrame = &HFF
                    Else
                        For n = 2 To dataInterrupt - 2
                            inputData(n - 2) = readBuffer(n)
                        Next
                        ' Frames with command 0xD0 are not decoded into the log.
                        If readBuffer(2) <> &HD0 Then
                            _logger.DecodeFrame(readBuffer)
                        End If
                        ReadFrame = readBuffer(2)
                    End If
                Catch ex As Exception
                    _logger.LogFrameText(ex.ToString)
                    ReadFrame = &HFF
                End Try
            Else
                ReadFrame = &HFF
            End If

        End Function

    End Class

#End Region

End Module
