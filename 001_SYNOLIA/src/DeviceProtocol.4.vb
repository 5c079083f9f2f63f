' Streams a byte image to a device module by module from a BackgroundWorker, reporting progress
' and honouring cancellation, then holds the channel and timer state used by host-side flashing.
' RunProgramming runs in a fixed order: an optional read-back of expected cell values, a device
' reset (with a power cycle when State.IsLocked), and a settle wait. Under _syncRoot it then sends
' each module a header frame, one addressing frame per page and 16-byte data frames, and closes
' the module with a fixed frame. An optional cell read-back follows, then a final Handshake. Every
' transfer step reads the reply through ReadFrame with a 2000 ms limit and branches on its result
' code. AlertRule creates its devices, serial port, page buffers and a 5-second watchdog timer as
' fields, and its constructor wires up the timer.
Partial Module DeviceProtocol
    Partial Friend Class FirmwareLoadTask
        Inherits DeviceBase
        ''' <summary>
        ''' Returns True only after all modules have been processed and any post-write read-back
        ''' matches. It returns False on cancellation, a failed send, a rejected reply or a
        ''' mismatch. checkBefore enables the pre-write read-back, but only when State.Caption also
        ''' equals the looked-up caption string.
        ''' </summary>
        Private Function RunProgramming(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal checkBefore As Boolean) As Boolean
            Dim packet() As Byte
            Dim page As Integer
            Dim written As Integer
            Dim moduleDone As Boolean
            Dim retryCount As Integer
            Dim skipModule() As Boolean
            Dim moduleIndex As Integer
            Dim address As Integer
            Dim offset As Integer
            Dim progress As Integer
            Dim newProgress As Integer
            Dim retryPacket(6) As Byte
            ' Receives each ReadFrame reply; only element 1 is inspected here, and the buffer is
            ' passed to HandleFrame for other result codes.
            Dim response(20) As Byte
            ' Decides per 16-byte block whether a data frame is sent; it is reset at the start of
            ' every block.
            Dim hasData As Boolean = False
            ' totalSize is the sum of State.Levels over all modules and doneSize the sum for
            ' modules already finished; together they scale the progress bar.
            Dim totalSize As Integer
            Dim doneSize As Integer
            ' Reset to 0 before each cell query and compared with the expected value afterwards,
            ' so a stale value from the previous address cannot produce a false match.
            Dim cvValue As Byte
            retryCount = 0
            ' Progress is reported in stages: 5 at start, 10 before writing, 10 to 98 while
            ' writing, 99 during the final read-back and 100 at the end.
            progress = 5
            worker.ReportProgress(progress, StringResources.LookupString(1433186390))
            If worker.CancellationPending = False Then
                totalSize = 0
                doneSize = 0
                ' ReDim uses an upper bound, so State.Width is the last module index and not a
                ' count. For example, Width = 2 gives three modules, 0 to 2, matching the loops
                ' over 0 To State.Width.
                ReDim skipModule(State.Width)
                For moduleIndex = 0 To State.Width
                    skipModule(moduleIndex) = False
                    ' If every Levels entry is 0, totalSize stays 0 and becomes the divisor in the
                    ' progress formulas.
                    totalSize = totalSize + State.Levels(moduleIndex)
                Next
                ' Before anything is written, each address from 1 to 1024 that is flagged in Mask2
                ' or Mask1 is queried and compared with Codes2 or Codes1. The first failed query
                ' or mismatch ends the run with False. These early exits do not call Handshake.
                If (State.Caption = StringResources.LookupString(1433252262)) And checkBefore Then
                    For address = 1 To 1024
                        If State.Mask2(address) Then
                            cvValue = 0
                            If TryWriteCell(address, cvValue, False, False, 0) Then
                                If cvValue = State.Codes2(address) Then
                                    _logger.LogFrameText(String.Format(StringResources.LookupString(1433252277), address))
                                Else
                                    _logger.LogFrameText(StringResources.LookupString(1433252253))
                                    worker.ReportProgress(progress, StringResources.LookupString(1433252448))
                                    Return False
                                End If
                            Else
                                worker.ReportProgress(progress, StringResources.LookupString(1433252442))
                                _logger.LogFrameText(StringResources.LookupString(1433252413))
                                Return False
                            End If
                        End If
                        If State.Mask1(address) Then
                            cvValue = 0
                            If TryReadCell(address, cvValue, False, False, 0) Then
                                If cvValue = State.Codes1(address) Then
                                    _logger.LogFrameText(String.Format(StringResources.LookupString(1433252357), address))
                                Else
                                    _logger.LogFrameText(StringResources.LookupString(1433252253))
                                    worker.ReportProgress(progress, StringResources.LookupString(1433252448))
                                    Return False
                                End If
                            Else
                                worker.ReportProgress(progress, StringResources.LookupString(1433252442))
                                _logger.LogFrameText(StringResources.LookupString(1433252589))
                                Return False
                            End If
                        End If
                    Next
                End If
                progress = 10
                worker.ReportProgress(progress, StringResources.LookupString(1433186390))
                If worker.CancellationPending Then
                    _logger.LogFrameText(StringResources.LookupString(1433252597))
                    worker.ReportProgress(progress, StringResources.LookupString(1433252565))
                    Handshake()
                    Return False
                End If
                ' The reset comes before the optional power cycle: with IsLocked, the code waits 3
                ' s, calls SetPower(True, False), waits 1 s and calls SetPower(False, False).
                ResetDevice()
                If State.IsLocked Then
                    System.Threading.Thread.Sleep(3000)
                    SetPower(True, False)
                    System.Threading.Thread.Sleep(1000)
                    SetPower(False, False)
                End If
                ' A zero timeout is replaced with 2500 ms and stored back into State, so the
                ' post-write wait further down uses the same value.
                If State.Timeout = 0 Then
                    State.Timeout = 2500
                End If
                _logger.LogFrameText(String.Format(StringResources.LookupString(1433252535), State.Timeout))
                System.Threading.Thread.Sleep(State.Timeout)
                ' The lock is held for the whole module loop, including the 500 ms pause per
                ' module and any message box. Other code that locks _syncRoot waits until every
                ' module has been handled.
                SyncLock _syncRoot
                    For moduleIndex = 0 To State.Width
                        ' moduleDone and written are per-module. written is compared with
                        ' State.Levels(moduleIndex) after the module finishes.
                        moduleDone = False
                        written = 0
                        If worker.CancellationPending = False Then
                            _logger.LogFrameText(StringResources.LookupString(1433252480))
                            ' The header frame is five bytes: the constant 232, three per-module
                            ' bytes and a mode byte. The mode byte is State.Mode plus Buffer4 with
                            ' bit 7 forced on. For example, Mode 1 and Buffer4 3 give 1 + 131 =
                            ' 132. A sum above 255 makes CByte raise OverflowException.
                            ReDim packet(4)
                            packet(0) = 232
                            packet(1) = State.Buffer1(moduleIndex)
                            packet(2) = State.Buffer2(moduleIndex)
                            packet(3) = State.Buffer3(moduleIndex)
                            packet(4) = CByte(State.Mode + (State.Buffer4(moduleIndex) Or 128))
                            SendFrame(packet, False)
RetrySetBlockMode:
                            ' Result 0 is checked and processed, 1 may lead to a resend or to
                            ' skipping the module, &HFF aborts, and any other result is processed
                            ' before waiting again for the same frame.
                            Select Case ReadFrame(response, 2000)
                                Case 0
                                    HandleFrame(response)
                                    ' After result 0, the reply is accepted only when its second
                                    ' byte is 2; any other value aborts the whole run.
                                    If response(1) <> 2 Then
                                        _logger.LogFrameText(StringResources.LookupString(1433252704))
                                        worker.ReportProgress(progress, StringResources.LookupString(1433252677))
                                        Handshake()
                                        Return False
                                    End If
                                Case 1
                                    ' retryCount is never reset between modules, so at most six
                                    ' resends are allowed across the entire run. The delay grows
                                    ' as 200, 400, up to 1200 ms. Once retries are exhausted, or
                                    ' the reply byte is not 8, the module is skipped rather than
                                    ' aborting the run.
                                    If response(1) = 8 AndAlso retryCount <= 5 Then
                                        retryCount = retryCount + 1
                                        System.Threading.Thread.Sleep(200 * retryCount)
                                        SendFrame(packet, False)
                                        GoTo RetrySetBlockMode
                                    Else
                                        skipModule(moduleIndex) = True
                                    End If
                                Case &HFF
                                    _logger.LogFrameText(StringResources.LookupString(1433252704))
                                    worker.ReportProgress(progress, StringResources.LookupString(1433252677))
                                    Handshake()
                                    Return False
                                Case Else
                                    HandleFrame(response)
                                    GoTo RetrySetBlockMode
                            End Select
                        Else
                            _logger.LogFrameText(StringResources.LookupString(1433252597))
                            worker.ReportProgress(progress, StringResources.LookupString(1433252565))
                            Handshake()
                            Return False
                        End If
                        ' A skipped module sends no page, data or closing frames. Its Levels still
                        ' count towards doneSize, and its written value stays 0.
                        If Not skipModule(moduleIndex) Then
                            _logger.LogFrameText(StringResources.LookupString(1433252667))
                            ' Pages run from 0 through Indices5 inclusive, and each page covers 64
                            ' KiB of the module's flat index space.
                            For page = 0 To State.Indices5(moduleIndex)
                                If worker.CancellationPending Then
                                    _logger.LogFrameText(StringResources.LookupString(1433252597))
                                    worker.ReportProgress(progress, StringResources.LookupString(1433252565))
                                    Handshake()
                                    Return False
                                ElseIf State.Indices5(moduleIndex) <= &HF Then
                                    _logger.LogFrameText(StringResources.LookupString(1433252627))
                                    ReDim packet(6)
                                    packet(0) = 2
                                    packet(1) = 0
                                    packet(2) = 0
                                    packet(3) = 2
                                    packet(4) = CByte((page * &H1000) \ &H100)
                                    packet(5) = CByte((page * &H1000) Mod &H100)
                                    ' ReDim without Preserve zeroes the array, so the last byte is
                                    ' 0 when ComputeChecksum2 sees the frame, and the result is
                                    ' stored in that byte.
                                    packet(6) = CByte(ComputeChecksum2(packet))
RetryAddressJump:
                                    ' In this branch, an unexpected reply code jumps back before
                                    ' TrySendFrame, so the addressing frame is sent again. A
                                    ' result of 1 aborts here instead of being retried.
                                    If TrySendFrame(packet) Then
                                        Select Case ReadFrame(response, 2000)
                                            Case 0
                                            Case 1
                                                HandleFrame(response)
                                                _logger.LogFrameText(StringResources.LookupString(1433252804))
                                                worker.ReportProgress(progress, StringResources.LookupString(1433252783))
                                                Handshake()
                                                Return False
                                            Case &HFF
                                                _logger.LogFrameText(StringResources.LookupString(1433252789))
                                                worker.ReportProgress(progress, StringResources.LookupString(1433252789))
                                                Handshake()
                                                Return False
                                            Case Else
                                                HandleFrame(response)
                                                GoTo RetryAddressJump
                                        End Select
                                    Else
                                        _logger.LogFrameText(StringResources.LookupString(1433252743))
                                        worker.ReportProgress(progress, StringResources.LookupString(1433252975))
                                        Handshake()
                                        Return False
                                    End If
                                Else
                                    ' This branch logs through LogCore.FileLogWriter instead of
                                    ' _logger.
                                    LogCore.FileLogWriter.Enqueue(StringResources.LookupString(1433252982))
                                    ReDim packet(6)
                                    packet(0) = 2
                                    packet(1) = 0
                                    packet(2) = 0
                                    packet(3) = 4
                                    packet(4) = CByte(page \ &H100)
                                    packet(5) = CByte(page Mod &H100)
                                    packet(6) = CByte(ComputeChecksum2(packet))
                                    If TrySendFrame(packet) Then
                                        ' Unlike the short-page branch, unexpected reply codes
                                        ' only lead to another read without resending; the loop
                                        ' ends on result 0 or on an abort.
                                        Do
                                            Select Case ReadFrame(response, 2000)
                                                Case 0
                                                    Exit Do
                                                Case 1
                                                    HandleFrame(response)
                                                    _logger.LogFrameText(StringResources.LookupString(1433252804))
                                                    worker.ReportProgress(progress, StringResources.LookupString(1433252783))
                                                    Handshake()
                                                    Return False
                                                Case &HFF
                                                    _logger.LogFrameText(StringResources.LookupString(1433252789))
                                                    worker.ReportProgress(progress, StringResources.LookupString(1433252789))
                                                    Handshake()
                                                    Return False
                                                Case Else
                                                    HandleFrame(response)
                                            End Select
                                        Loop
                                    Else
                                        LogCore.FileLogWriter.Enqueue(StringResources.LookupString(1433252743))
                                        worker.ReportProgress(progress, StringResources.LookupString(1433252975))
                                        Handshake()
                                        Return False
                                    End If
                                End If
                                ' Data frame layout: byte 0 is 16, bytes 1 and 2 hold the in-page
                                ' address high and low, byte 3 is 0, bytes 4 to 19 hold 16 data
                                ' bytes and byte 20 holds the checksum. The array is reused for
                                ' every block of the page.
                                ReDim packet(20)
                                packet(0) = 16
                                packet(3) = 0
                                ' There are 4096 blocks per page, starting at 0 through 65520
                                ' (&HFFF0). The flat index is address + offset + page*&H10000. For
                                ' example, page 1, address 32, offset 5 gives 65573.
                                For address = 0 To 65520 Step 16
                                    If worker.CancellationPending = False Then
                                        hasData = False
                                        ' The filler mode decides whether a block is sent. It also
                                        ' rewrites State.ColorTable so that bytes not set in
                                        ' EnabledMap within a sent block become &HFF. These edits
                                        ' persist in State after the run.
                                        Select Case State.Fillers(moduleIndex)
                                            ' Sends a block only if at least one of its 16 bytes
                                            ' is enabled. The first loop stops at the first
                                            ' enabled byte, and the second pads the rest.
                                            Case DeviceBase.Filler.None
                                                For offset = 0 To 15
                                                    If State.EnabledMap(moduleIndex, address + offset + (page * &H10000)) Then
                                                        hasData = True
                                                        Exit For
                                                    End If
                                                Next
                                                If hasData Then
                                                    For offset = 0 To 15
                                                        If Not State.EnabledMap(moduleIndex, address + offset + (page * &H10000)) Then
                                                            State.ColorTable(moduleIndex, address + offset + (page * &H10000)) = &HFF
                                                        End If
                                                    Next
                                                End If
                                            Case DeviceBase.Filler.All
                                                ' Only the block start is compared with Offsets, so
                                                ' a block that starts below it is sent whole. For
                                                ' example, with Offsets = &H105 the block at &H100
                                                ' goes out with all 16 bytes.
                                                If (address + (page * &H10000)) < State.Offsets(moduleIndex) Then
                                                    For offset = 0 To 15
                                                        If Not State.EnabledMap(moduleIndex, address + offset + (page * &H10000)) Then
                                                            State.ColorTable(moduleIndex, address + offset + (page * &H10000)) = &HFF
                                                        End If
                                                    Next
                                                    hasData = True
                                                End If
                                            Case DeviceBase.Filler.Loco
                                                Dim blockAddress As Integer = address + (page * &H10000)
                                                ' Blocks whose start lies inside either inclusive
                                                ' range [Indices1, Indices2] or [Indices3, Indices4]
                                                ' are always sent. Outside both ranges the rule is
                                                ' the same as Filler.None.
                                                If (blockAddress >= State.Indices1(moduleIndex)) AndAlso (blockAddress <= State.Indices2(moduleIndex)) Then
                                                    For offset = 0 To 15
                                                        If Not State.EnabledMap(moduleIndex, address + offset + (page * &H10000)) Then
                                                            State.ColorTable(moduleIndex, address + offset + (page * &H10000)) = &HFF
                                                        End If
                                                    Next
                                                    hasData = True
                                                ElseIf (blockAddress >= State.Indices3(moduleIndex)) AndAlso (blockAddress <= State.Indices4(moduleIndex)) Then
                                                    For offset = 0 To 15
                                                        If Not State.EnabledMap(moduleIndex, address + offset + (page * &H10000)) Then
                                                            State.ColorTable(moduleIndex, address + offset + (page * &H10000)) = &HFF
                                                        End If
                                                    Next
                                                    hasData = True
                                                Else
                                                    For offset = 0 To 15
                                                        If State.EnabledMap(moduleIndex, address + offset + (page * &H10000)) Then
                                                            hasData = True
                                                            Exit For
                                                        End If
                                                    Next
                                                    If hasData Then
                                                        For offset = 0 To 15
                                                            If Not State.EnabledMap(moduleIndex, address + offset + (page * &H10000)) Then
                                                                State.ColorTable(moduleIndex, address + offset + (page * &H10000)) = &HFF
                                                            End If
                                                        Next
                                                    End If
                                                End If
                                        End Select
                                        If hasData Then
                                            If worker.CancellationPending = False Then
                                                ' The reply buffer is cleared before each data
                                                ' frame, so fields from an earlier reply cannot be
                                                ' mistaken for the current one.
                                                ReDim response(20)
                                                packet(1) = CByte(address \ &H100)
                                                packet(2) = CByte(address Mod &H100)
                                                For offset = 0 To 15
                                                    packet(4 + offset) = State.ColorTable(moduleIndex, address + offset + (page * &H10000))
                                                Next
                                                packet(20) = CByte(ComputeChecksum2(packet))
                                                ' written counts 16 for every block actually sent,
                                                ' so State.Levels is expected to equal sixteen times
                                                ' the number of blocks sent for the module.
                                                written = written + 16
                                                ' &H57 is 87, so progress moves from 10 towards 97.
                                                ' For example, totalSize 4096, doneSize 0 and
                                                ' written 2048 give 10 + Floor(0.5 * 87) = 53.
                                                newProgress = CInt(10.0# + Math.Floor(((doneSize + written) / totalSize) * &H57))
                                                If TrySendFrame(packet) Then
                                                    Do
                                                        Select Case ReadFrame(response, 2000)
                                                            Case 0
                                                                ' ReportProgress is called only when the
                                                                ' whole-number percentage changes, which avoids
                                                                ' flooding the UI thread with thousands of identical
                                                                ' updates per page.
                                                                If newProgress <> progress Then
                                                                    progress = newProgress
                                                                    worker.ReportProgress(progress, StringResources.LookupString(1433252904))
                                                                Else
                                                                    System.Threading.Thread.Sleep(1)
                                                                End If
                                                                Exit Do
                                                            Case 1
                                                                HandleFrame(response)
                                                                _logger.LogFrameText(StringResources.LookupString(1433252804))
                                                                worker.ReportProgress(progress, StringResources.LookupString(1433252783))
                                                                Handshake()
                                                                Return False
                                                            Case &HFF
                                                                _logger.LogFrameText(StringResources.LookupString(1433252789))
                                                                worker.ReportProgress(progress, StringResources.LookupString(1433252789))
                                                                Handshake()
                                                                Return False
                                                            Case Else
                                                                HandleFrame(response)
                                                        End Select
                                                    Loop
                                                Else
                                                    _logger.LogFrameText(StringResources.LookupString(1433252872))
                                                    worker.ReportProgress(progress, StringResources.LookupString(1433253101))
                                                    Handshake()
                                                    Return False
                                                End If
                                            Else
                                                ' This path handles cancellation arriving after a
                                                ' block was found to hold data. Depending on
                                                ' State.Caption, it calls CancelVerification or
                                                ' ProbeChannels and returns False without Handshake.
                                                If State.Caption = StringResources.LookupString(1433173457) Then
                                                    CancelVerification()
                                                Else
                                                    ProbeChannels()
                                                End If
                                                Return False
                                            End If
                                        Else
                                            ' Only an empty block can end a module: once Offsets
                                            ' is at or below the block's last index, the block
                                            ' loop and the page loop both stop. For example,
                                            ' Offsets = &H1F5 ends the module at an empty block at
                                            ' &H1F0.
                                            If State.Offsets(moduleIndex) <= (address + &HF + (page * &H10000)) Then
                                                moduleDone = True
                                                Exit For
                                            End If
                                        End If
                                    Else
                                        _logger.LogFrameText(StringResources.LookupString(1433252597))
                                        worker.ReportProgress(progress, StringResources.LookupString(1433252565))
                                        Handshake()
                                        Return False
                                    End If
                                Next
                                If moduleDone Then
                                    Exit For
                                End If
                            Next
                            _logger.LogFrameText(StringResources.LookupString(1433253104))
                            ' The closing frame is the fixed bytes 0, 0, 0, 1 and &HFF, with no
                            ' computed checksum.
                            ReDim packet(4)
                            packet(0) = 0
                            packet(1) = 0
                            packet(2) = 0
                            packet(3) = 1
                            packet(4) = &HFF
                            ' After the module's full Levels, the formula gives 11 +
                            ' Floor(fraction * 87). A single module whose Levels equal totalSize
                            ' therefore reaches 98.
                            progress = CInt(11.0# + Math.Floor(((doneSize + State.Levels(moduleIndex)) / totalSize) * &H57))
                            If TrySendFrame(packet) Then
                                Do
                                    Select Case ReadFrame(response, 2000)
                                        Case 0
                                            ' The closing reply must carry 0 in its second byte;
                                            ' any other value ends the run after Handshake, with
                                            ' no log line.
                                            If response(1) = 0 Then
                                                worker.ReportProgress(progress, StringResources.LookupString(1433252904))
                                                Exit Do
                                            Else
                                                Handshake()
                                                Return False
                                            End If
                                        Case 1
                                            HandleFrame(response)
                                            _logger.LogFrameText(StringResources.LookupString(1433252804))
                                            worker.ReportProgress(progress, StringResources.LookupString(1433252783))
                                            Handshake()
                                            Return False
                                        Case &HFF
                                            _logger.LogFrameText(StringResources.LookupString(1433252789))
                                            worker.ReportProgress(progress, StringResources.LookupString(1433252789))
                                            Handshake()
                                            Return False
                                        Case Else
                                            HandleFrame(response)
                                    End Select
                                Loop
                            Else
                                _logger.LogFrameText(StringResources.LookupString(1433252872))
                                worker.ReportProgress(progress, StringResources.LookupString(1433253101))
                                Handshake()
                                Return False
                            End If
                        End If
                        ' doneSize grows even for skipped modules, so later progress values stay
                        ' proportional to the whole job.
                        doneSize = doneSize + State.Levels(moduleIndex)
                        ' A count mismatch shows a modal critical MsgBox on the worker thread
                        ' while the lock is still held, and then programming continues with the
                        ' next module.
                        If written <> State.Levels(moduleIndex) Then
                            MsgBox(StringResources.LookupString(1433253077) & written & StringResources.LookupString(1433253025) & State.Levels(moduleIndex), MsgBoxStyle.Critical)
                        End If
                        System.Threading.Thread.Sleep(500)
                    Next
                End SyncLock
            Else
                ' This branch handles cancellation that was already pending before any device
                ' access.
                _logger.LogFrameText(StringResources.LookupString(1433252597))
                worker.ReportProgress(progress, StringResources.LookupString(1433252565))
                Handshake()
                Return False
            End If
            ' With IsLocked, the same 3 s / power-on / 1 s / power-off sequence as before writing
            ' is repeated once all modules are done.
            If State.IsLocked Then
                System.Threading.Thread.Sleep(3000)
                SetPower(True, False)
                System.Threading.Thread.Sleep(1000)
                SetPower(False, False)
            End If
            ' The post-write read-back runs whenever the caption matches, whether or not
            ' checkBefore was set. It uses the Toggles and Sequence arrays rather than Mask and
            ' Codes, after waiting State.Timeout. A mismatch reports 99, a failed query reports
            ' 100, and both call Handshake before returning False.
            If State.Caption = StringResources.LookupString(1433252262) Then
                worker.ReportProgress(99, StringResources.LookupString(1433253005))
                _logger.LogFrameText(String.Format(StringResources.LookupString(1433252535), State.Timeout))
                System.Threading.Thread.Sleep(State.Timeout)
                For address = 1 To 1024
                    If State.Toggles2(address) Then
                        cvValue = 0
                        If TryWriteCell(address, cvValue, False, False, 0) Then
                            If cvValue = State.Sequence2(address) Then
                                _logger.LogFrameText(String.Format(StringResources.LookupString(1433252277), address))
                            Else
                                _logger.LogFrameText(String.Format(StringResources.LookupString(1433253015), address))
                                worker.ReportProgress(99, StringResources.LookupString(1433253242))
                                Handshake()
                                Return False
                            End If
                        Else
                            worker.ReportProgress(100, StringResources.LookupString(1433253167))
                            _logger.LogFrameText(StringResources.LookupString(1433252413))
                            Handshake()
                            Return False
                        End If
                    End If
                    If State.Toggles1(address) Then
                        cvValue = 0
                        If TryReadCell(address, cvValue, False, False, 0) Then
                            If cvValue = State.Sequence1(address) Then
                                _logger.LogFrameText(String.Format(StringResources.LookupString(1433252357), address))
                            Else
                                _logger.LogFrameText(String.Format(StringResources.LookupString(1433253130), address))
                                worker.ReportProgress(99, StringResources.LookupString(1433253242))
                                Handshake()
                                Return False
                            End If
                        Else
                            _logger.LogFrameText(StringResources.LookupString(1433252589))
                            worker.ReportProgress(100, StringResources.LookupString(1433253167))
                            Handshake()
                            Return False
                        End If
                    End If
                Next
            End If
            ' For this caption, a fixed 2000 ms wait replaces the timeout-based wait before the
            ' final handshake.
            If State.Caption = StringResources.LookupString(1433173457) Then
                _logger.LogFrameText(String.Format(StringResources.LookupString(1433252535), 2000))
                System.Threading.Thread.Sleep(2000)
            End If
            _logger.LogFrameText(StringResources.LookupString(1433253357))
            ' Success is the only path that reports 100 together with the completion text and
            ' returns True, always after Handshake.
            worker.ReportProgress(100, StringResources.LookupString(1433253374))
            Handshake()
            Return True
        End Function
        ''' <summary>
        ''' Holds two integer values with no behaviour of its own.
        ''' </summary>
        Friend Structure ChannelChange
            Dim _x As Integer
            Dim _y As Integer
        End Structure
        ''' <summary>
        ''' Holds eight byte fields in declaration order with no behaviour of its own.
        ''' </summary>
        Friend Structure ChannelState
            Dim _b0 As Byte
            Dim _b1 As Byte
            Dim _b2 As Byte
            Dim _b3 As Byte
            Dim _b4 As Byte
            Dim _b5 As Byte
            Dim _b6 As Byte
            Dim _b7 As Byte
        End Structure
    End Class
#Region "Flashing by Host App Support"
    Partial Friend Class AlertRule
        ''' <summary>
        ''' Created when the AlertRule instance is constructed, together with the other field
        ''' initializers.
        ''' </summary>
        Private _protocol As New DecoderDataSetModule.SettingsStore
        ''' <summary>
        ''' Field initializers run before the constructor body, so BELREBEX takes the session from
        ''' Startup.GetSession() as soon as an AlertRule is created.
        ''' </summary>
        Private WithEvents BELREBEX As BelrebexDevice = Startup.GetSession()
        ''' <summary>
        ''' WithEvents fields raise events into this class through Handles clauses. These instances,
        ''' like ComPort and CU, are created before the constructor body runs.
        ''' </summary>
        Private WithEvents SX As New SxDevice
        Private WithEvents ComPort As New System.IO.Ports.SerialPort
        Private WithEvents CU As New ControlGroup
        Private _isConnected As Boolean
        Private _log As New LogCore.ByteDumpLogger
        ''' <summary>
        ''' Holds the background reading thread, alongside the _isRunning and _isCancelled flags.
        ''' </summary>
        Private _readerThread As System.Threading.Thread
        Private _isRunning As Boolean
        Private _isCancelled As Boolean
        ''' <summary>
        ''' Its interval and Elapsed handler are set in the constructor.
        ''' </summary>
        Private WithEvents WDTimer As New System.Timers.Timer
        Private _config As New ContextDispatch.ContextDispatchQueue
        ''' <summary>
        ''' &amp;H270F is 9999, so there are 10000 slots, indices 0 to 9999.
        ''' </summary>
        Private _pageSlots(&H270F) As PageSlot
        ''' <summary>
        ''' Holds 128 counters, indices 0 to &amp;H7F.
        ''' </summary>
        Private _pageCounts(&H7F) As Integer
        Private _currentPage As Byte = 0
        ''' <summary>
        ''' Holds 128 rows of two bytes each, and _pageFlags holds two flags, matching the second
        ''' dimension.
        ''' </summary>
        Private _pageData(&H7F, 1) As Byte
        Private _pageFlags(1) As Boolean
        Private _isBusy As Boolean
        Private _lastActivity As Date
        Private _isDisposed As Boolean = False
        ''' <summary>
        ''' A private object used only as a lock target, separate from the instance itself.
        ''' </summary>
        Private _lockObject As New Object

        ''' <summary>
        ''' Runs after all field initializers, so WDTimer already exists here. It sets a 5000 ms
        ''' interval and attaches OnWatchdogElapsed. The timer does not start here, because a new
        ''' System.Timers.Timer stays disabled until Start is called or Enabled is set.
        ''' </summary>
        Public Sub New()
            WDTimer.Interval = 5000
            AddHandler WDTimer.Elapsed, AddressOf OnWatchdogElapsed
        End Sub
    End Class
#End Region
End Module
