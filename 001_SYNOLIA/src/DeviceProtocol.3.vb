' Loads a device description from a text file or an embedded resource into the shared State
' object, then runs programming on a BackgroundWorker. The loader scans the same list of lines
' three times: once for the general settings sections, once per register for its parameter
' section, and once per register for its block of Intel HEX records. The records fill a
' 1,048,576-entry byte image and a matching enabled map for each register. Filler rules and
' padding then decide which unwritten addresses are still enabled, and the count of 16-byte rows
' holding enabled bytes goes into Levels. The worker's progress and completion handlers share
' _lastProgress and _lastStatus to report back through RaiseProgress and RaiseStatus.
Imports System.Runtime.InteropServices
Imports System.Text

Partial Module DeviceProtocol

    Partial Friend Class FirmwareLoadTask
        Inherits DeviceBase  ' Firmware class

        ''' <summary>
        ''' ReportProgress writes this on each progress event, and it is reset to zero when a run
        ''' starts. HandleLoadCompleted reuses it so the final status carries the last percentage
        ''' reached.
        ''' </summary>
        Private _lastProgress As Integer 'Progress variable for backgroundworker
        ''' <summary>
        ''' Holds the message from the last progress event. On a normal finish HandleLoadCompleted
        ''' reports it unchanged, while cancel and error replace it.
        ''' </summary>
        Private _lastStatus As String 'Progress variable for backgroundworker

        '================================================================================================
        'Firmware specific initialisation
        '================================================================================================

        Friend Overrides Function __nf071befed12232204847f3bb(ByVal fileName As String) As Boolean

            Dim address As Integer
            Dim recordBytes() As Integer
            Dim baseOffsets() As Integer
            Dim fileStream As System.IO.FileStream
            Dim reg As Integer
            Dim i As Integer
            Dim j As Integer
            Dim k As Integer
            Dim lineCount As Integer
            Dim byteCount As Integer
            Dim memStream As System.IO.MemoryStream
            Dim section As String
            Dim fileText As String
            Dim key As String
            Dim lines() As String
            Dim hexBlocks() As String
            Dim hexLines() As String
            Dim hexLine As String
            Dim index1 As Integer
            Dim value1 As Byte
            Dim index2 As Integer
            Dim value2 As Byte
            Dim separatorPos As Integer
            Dim remainder As Integer
            Dim padCount As Integer
            Dim padAddress As Integer

            ' Returns True only when the whole file parses; any failed check returns False at
            ' once, usually after a message box, and leaves State partly filled. The settings
            ' below are cleared first so a second load starts from defaults rather than the
            ' previous file's values.
            section = String.Empty
            fileText = String.Empty
            State.Title = String.Empty
            State.Subtitle = String.Empty
            State.Footer = String.Empty
            State.Width = 0
            State.Height = 0
            State.Caption = String.Empty
            State.Description = String.Empty
            State.Mode = 0
            State.Timeout = 0
            State.IsLocked = False

            ' Clears entries 0 to 255 of the per-index tables. The bounds checks further down use
            ' UBound, so an index supplied by the file can only land inside these arrays.
            For i = 0 To 255
                State.Mask1(i) = False
                State.Mask2(i) = False
                State.Codes1(i) = 0
                State.Codes2(i) = 0
                State.Toggles1(i) = False
                State.Toggles2(i) = False
                State.Sequence1(i) = 0
                State.Sequence2(i) = 0
            Next

            Try

                ' The first four characters of such a name are dropped to form the resource name
                ' passed to the resource manager.
                If InStr(fileName, StringResources.LookupString(1433185262)) = 1 Then
                    'This is a resource file located in the EXE
                    memStream = New System.IO.MemoryStream(CType(ProgrammerResources.GetResourceManager().GetObject(Mid(fileName, 5, fileName.Length - 4)), Byte()))
                    ReDim State.Data1(CInt(memStream.Length - 1))
                    memStream.Read(State.Data1, 0, CInt(memStream.Length))
                    memStream.Close()
                Else
                    'This is a real file with associated path
                    fileStream = System.IO.File.OpenRead(fileName)
                    ReDim State.Data1(CInt(fileStream.Length - 1))
                    fileStream.Read(State.Data1, 0, CInt(fileStream.Length))
                    fileStream.Close()
                End If

            Catch ex As Exception
                ' Any failure to open or read ends the load here, before State.Data1 is parsed. A
                ' resource that cannot be found gives Nothing, and the MemoryStream constructor
                ' throws on it.
                MsgBox(ex.Message.ToString)
                Return False
            End Try

            ' ASCII decoding turns every byte above 127 into '?', so only plain ASCII text reaches
            ' the parser intact.
            fileText = System.Text.Encoding.ASCII.GetString(State.Data1)

            ' All later passes scan this one lines array; nothing else is read from the file.
            lines = Split(fileText, StringResources.LookupString(1433153564))

            lineCount = lines.Length
            For i = 0 To lineCount - 1
                If lines(i).Length > 0 Then
                    ' A line whose first and last characters match the header delimiters switches
                    ' the current section. Every other line is treated as a key/value pair under
                    ' the last header seen.
                    If Mid(lines(i), 1, 1) = StringResources.LookupString(1433243470) And Mid(lines(i), lines(i).Length, 1) = StringResources.LookupString(1433243462) Then
                        section = Mid(lines(i), 2, lines(i).Length - 2)
                    Else
                        ' The key is the text before the separator and the value is everything
                        ' after it. For example, in a 6-character line with the separator at
                        ' position 4, the key is characters 1-3 and the value is characters 5-6
                        ' (length 6 - 4 = 2).
                        separatorPos = InStr(lines(i), StringResources.LookupString(1433202890))
                        Select Case section
                            Case StringResources.LookupString(1433243486)
                                key = Mid(lines(i), 1, separatorPos - 1)
                                Select Case key
                                    Case StringResources.LookupString(1433243439)
                                        State.Height = CInt(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        ' Height must be exactly 1; any other value rejects the
                                        ' file immediately.
                                        If (State.Height > 1) Or (State.Height < 1) Then
                                            Return False
                                        End If
                                    Case StringResources.LookupString(1433243453)
                                        State.Caption = Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos)
                                    Case StringResources.LookupString(1433243407)
                                        State.Description = Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos)
                                End Select
                            Case StringResources.LookupString(1433243420)
                                key = Mid(lines(i), 1, separatorPos - 1)
                                Select Case key
                                    Case StringResources.LookupString(1433243626)
                                        State.Title = Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos)
                                    Case StringResources.LookupString(1433243641)
                                        State.Subtitle = Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos)
                                    Case StringResources.LookupString(1433243596)
                                        State.Footer = Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos)
                                    Case StringResources.LookupString(1433243608)
                                        ' Width becomes the upper bound of every per-register
                                        ' array, so a file value of 2 gives registers 0 and 1.
                                        State.Width = CInt(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos)) - 1 'Because "0" starts the index at 1
                                End Select
                            Case StringResources.LookupString(1433243571)
                                ' In this section the first two characters choose one of two
                                ' tables, and the digits from character 3 up to the separator give
                                ' the index. For example, with the separator at position 6,
                                ' characters 3-5 are the index. The value must fit in a Byte or
                                ' CByte throws.
                                key = Mid(lines(i), 1, 2)
                                Select Case key
                                    Case StringResources.LookupString(1433157120)
                                        index1 = CInt(Mid(lines(i), 3, separatorPos - 3))
                                        value1 = CByte(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        ' An index outside either parallel array rejects the whole
                                        ' file, so the mask and code tables stay aligned entry for
                                        ' entry.
                                        If (index1 < 0) Or (index1 > UBound(State.Mask1)) Or (index1 > UBound(State.Codes1)) Then
                                            Return False
                                        End If
                                        ' The mask records which indexes the file supplied, so a
                                        ' code of zero can be told apart from an unset entry.
                                        State.Mask1(index1) = True
                                        State.Codes1(index1) = value1
                                    Case StringResources.LookupString(1433159302)
                                        index2 = CInt(Mid(lines(i), 3, separatorPos - 3))
                                        value2 = CByte(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        If (index2 < 0) Or (index2 > UBound(State.Mask2)) Or (index2 > UBound(State.Codes2)) Then
                                            Return False
                                        End If
                                        State.Mask2(index2) = True
                                        State.Codes2(index2) = value2
                                End Select

                                ' The same line is also matched against whole keys, so one line
                                ' can feed both the indexed tables and these single settings.
                                key = Mid(lines(i), 1, separatorPos - 1)
                                Select Case key
                                    Case StringResources.LookupString(1433243522)
                                        State.Timeout = CInt(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                    Case StringResources.LookupString(1433243542)
                                        ' Any other value leaves IsLocked at the False set at the
                                        ' start.
                                        If Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos) = StringResources.LookupString(1433142125) Then
                                            State.IsLocked = True
                                        End If
                                End Select
                            ' Same line layout as the section above, but it fills the Toggles and
                            ' Sequence tables under the same bounds rule.
                            Case StringResources.LookupString(1433251941)
                                key = Mid(lines(i), 1, 2)
                                Select Case key
                                    Case StringResources.LookupString(1433157120)
                                        index1 = CInt(Mid(lines(i), 3, separatorPos - 3))
                                        value1 = CByte(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        If (index1 < 0) Or (index1 > UBound(State.Toggles1)) Or (index1 > UBound(State.Sequence1)) Then
                                            Return False
                                        End If
                                        State.Toggles1(index1) = True
                                        State.Sequence1(index1) = value1
                                    Case StringResources.LookupString(1433159302)
                                        index2 = CInt(Mid(lines(i), 3, separatorPos - 3))
                                        value2 = CByte(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        If (index2 < 0) Or (index2 > UBound(State.Toggles2)) Or (index2 > UBound(State.Sequence2)) Then
                                            Return False
                                        End If
                                        State.Toggles2(index2) = True
                                        State.Sequence2(index2) = value2
                                End Select
                        End Select
                    End If
                End If
            Next

            ' Height starts at 0, so a file that never sets it also fails here.
            If (State.Height > 1) Or (State.Height < 1) Then
                Return False
            End If

            ' A negative bound other than -1 cannot be used by the ReDim below, so file values
            ' under 0 are rejected; a file value of 0 leaves -1.
            If State.Width < -1 Then
                Return False
            End If

            'Allocate the arrays
            Try
                ' Every per-register array shares the upper bound Width, and the loops below index
                ' all of them by reg, so they must be resized together.
                ReDim hexBlocks(State.Width), State.Buffer1(State.Width), State.Buffer2(State.Width), State.Buffer3(State.Width), State.Labels(State.Width)
                For k = 0 To State.Width
                    State.Labels(k) = StringResources.LookupString(1433251960)
                Next
                ReDim State.Buffer4(State.Width), State.Fillers(State.Width), State.Levels(State.Width), State.Offsets(State.Width), baseOffsets(State.Width), State.Flags(State.Width)
                ' Each register gets a full 1,048,576-entry image and enabled map, the range the
                ' address check below enforces. With Width 3 that is four images, which is why an
                ' allocation failure is caught here.
                ReDim State.ColorTable(State.Width, 1048575)
                ReDim State.EnabledMap(State.Width, 1048575)
                ReDim State.Indices1(State.Width), State.Indices2(State.Width), State.Indices3(State.Width), State.Indices4(State.Width), State.Indices5(State.Width)
            Catch ex As OutOfMemoryException
                MsgBox(ex.Message.ToString)
                Return False
            End Try

            ' Each register's parameters get defaults first, then a fresh scan of all lines reads
            ' the section whose name ends in reg + 1, so register 0 reads the section numbered 1.
            For reg = 0 To State.Width
                State.Indices1(reg) = 0
                State.Indices2(reg) = 8176
                State.Indices3(reg) = 16896
                State.Indices4(reg) = 17392
                For i = 0 To lineCount - 1
                    If lines(i).Length > 0 Then
                        If Mid(lines(i), 1, 1) = StringResources.LookupString(1433243470) And Mid(lines(i), lines(i).Length, 1) = StringResources.LookupString(1433243462) Then
                            section = Mid(lines(i), 2, lines(i).Length - 2)
                        Else
                            separatorPos = InStr(lines(i), StringResources.LookupString(1433202890))
                            Select Case section
                                Case StringResources.LookupString(1433251911) & CStr(reg + 1)
                                    key = Mid(lines(i), 1, separatorPos - 1)
                                    Select Case key
                                        Case StringResources.LookupString(1433251929)
                                            State.Buffer1(reg) = CInt(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        Case StringResources.LookupString(1433251920)
                                            State.Buffer2(reg) = CInt(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        Case StringResources.LookupString(1433251879)
                                            State.Buffer3(reg) = CInt(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        Case StringResources.LookupString(1433243558)
                                            State.Buffer4(reg) = CInt(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        Case StringResources.LookupString(1433251902)
                                            ' The value must name a Filler member or Enum.Parse
                                            ' throws. CByte stores its numeric value for the
                                            ' Select Case further down.
                                            State.Fillers(reg) = CByte(System.Enum.Parse(GetType(Filler), Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos)))
                                        Case StringResources.LookupString(1433251891)
                                            State.Indices1(reg) = CInt(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        Case StringResources.LookupString(1433251871)
                                            State.Indices2(reg) = CInt(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        Case StringResources.LookupString(1433252076)
                                            State.Indices3(reg) = CInt(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        Case StringResources.LookupString(1433252087)
                                            State.Indices4(reg) = CInt(Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos))
                                        Case StringResources.LookupString(1433252035)
                                            State.Labels(reg) = Mid(lines(i), separatorPos + 1, lines(i).Length - separatorPos)
                                    End Select
                            End Select
                        End If
                    End If
                Next
            Next

            ' The image is filled with 255 and marked unwritten before decoding, so bytes the file
            ' never supplies read as 255 unless a filler step enables them.
            For reg = 0 To State.Width
                State.Indices5(reg) = 15
                State.Levels(reg) = 0
                State.Offsets(reg) = 0
                baseOffsets(reg) = 0
                State.Flags(reg) = False
                For i = 0 To 1048575
                    State.ColorTable(reg, i) = 255
                    State.EnabledMap(reg, i) = False
                Next

                'Concatenate all the hex lines for this section
                For i = 0 To lineCount - 1
                    If lines(i).Length > 0 Then
                        If Mid(lines(i), 1, 1) = StringResources.LookupString(1433243470) And Mid(lines(i), lines(i).Length, 1) = StringResources.LookupString(1433243462) Then
                            section = Mid(lines(i), 2, lines(i).Length - 2)
                        Else
                            Select Case section
                                Case StringResources.LookupString(1433252052) & CStr(reg + 1)
                                    ' Only lines starting with the record prefix are kept. Each is
                                    ' joined with the line separator so the block can be split
                                    ' back into records below.
                                    If InStr(lines(i), StringResources.LookupString(1433185224)) = 1 Then
                                        hexBlocks(reg) = hexBlocks(reg) & lines(i) & StringResources.LookupString(1433153564)
                                    End If
                            End Select
                        End If
                    End If
                Next

                'Parse the register hex data
                hexLines = Nothing
                ' Because each kept line ends with the separator, Split leaves an empty final
                ' element. The loop only avoids it by leaving at a matching EOF record, so records
                ' after that record are ignored, and without one the empty element fails the
                ' length check.
                hexLines = Split(hexBlocks(reg), StringResources.LookupString(1433153564))
                Try
                    For Each hexLine In hexLines

                        ' The first character is the record prefix, so the rest must be hex pairs.
                        ' For example, a 21-character line leaves 20 digits, giving byteCount (20
                        ' \ 2) - 1 = 9 and a 10-byte record.
                        byteCount = Len(hexLine) - 1
                        If ((byteCount Mod 2 = 0) = False) Or (byteCount < 0) Then
                            'Line must have an even number of bytes (pairs of hex chars)
                            MsgBox(StringResources.LookupString(1433252006), MsgBoxStyle.Exclamation, StringResources.LookupString(1433172829))
                            Return False
                        End If
                        byteCount = (byteCount \ 2) - 1
                        ReDim recordBytes(byteCount)
                        For i = 0 To byteCount
                            ' Byte i comes from characters i*2+2 and i*2+3; a non-hex digit throws
                            ' and is reported by the Catch below.
                            recordBytes(i) = Convert.ToInt32(Mid(hexLine, i * 2 + 2, 2), 16)
                        Next
                        If Not IsValidChecksum(recordBytes) Then
                            'record checksum failed
                            MsgBox(StringResources.LookupString(1433251977), MsgBoxStyle.Exclamation, StringResources.LookupString(1433172829))
                            Return False
                        End If
                        ' Records follow the Intel HEX layout. Byte 0 is the data length, bytes 1
                        ' and 2 are the 16-bit address, byte 3 is the record type, then come the
                        ' data bytes with the checksum last.
                        Select Case recordBytes(3)
                            Case 0  'Data record
                                For i = 1 To recordBytes(0)
                                    ' The 16-bit part wraps within its 64 KiB window before the
                                    ' base is added. For example, base 65536 with address bytes 18
                                    ' and 52 and i = 1 gives 65536 + 4660 = 70196.
                                    address = baseOffsets(reg) + ((recordBytes(1) * 256 + recordBytes(2) + i - 1) Mod 65536)

                                    If address <= 1048575 Then
                                        State.ColorTable(reg, address) = CByte(recordBytes(3 + i))
                                        State.EnabledMap(reg, address) = True
                                        ' Offsets holds the address of the last data byte written,
                                        ' which the padding and counting steps below treat as the
                                        ' end of the image.
                                        State.Offsets(reg) = address
                                    Else
                                        MsgBox(StringResources.LookupString(1433252207), MsgBoxStyle.Exclamation, StringResources.LookupString(1433172829))
                                        Return False
                                    End If
                                Next

                            Case 1  'EOFRecord
                                ' Only a line equal to the expected EOF text counts. A type-1
                                ' record with any other text is passed over without setting the
                                ' flag, and decoding goes on.
                                If hexLine = StringResources.LookupString(1433252179) Then
                                    State.Flags(reg) = True
                                    Exit For 'end of data, so stop processing records
                                End If
                            Case 2  'Segment (used to jump below the 1m barrier)
                                ' A segment record sets the base to its 16-bit value times 16; for
                                ' example, bytes 16 and 0 give 4096 * 16 = 65536.
                                baseOffsets(reg) = ((recordBytes(4) * 256 + recordBytes(5)) * 16)

                            Case 4  'Linear address record
                                ' A linear record sets the base to its value times 65536 and also
                                ' raises Indices5 from its default of 15 to 65535.
                                State.Indices5(reg) = 65535
                                baseOffsets(reg) = ((recordBytes(4) * 256 + recordBytes(5)) * 65536)
                            Case Else
                                MsgBox(StringResources.LookupString(1433252129) & FormatHex(recordBytes(3)), MsgBoxStyle.Exclamation, StringResources.LookupString(1433172829))
                                Return False
                        End Select
                    Next

                    ' Flags(reg) is set only by a matching EOF record, so a register without one
                    ' fails the load here.
                    If Not State.Flags(reg) Then
                        'No EOF Record
                        MsgBox(StringResources.LookupString(1433252103), MsgBoxStyle.Exclamation, StringResources.LookupString(1433172829))
                        Return False
                    Else
                        'Force flash data to a 16byte boundary (may not be op code aligned, but at least HEX file will run)
                        If State.Offsets(reg) Mod 16 > 0 Then
                            ' For example, an Offsets of 4660 has remainder 4 and becomes 4672; an
                            ' Offsets already on a multiple of 16 stays where it is.
                            State.Offsets(reg) = State.Offsets(reg) + 16 - (State.Offsets(reg) Mod 16)
                        End If
                        'Loco does not populate the inbetween 16 bytes. If these 16bytes are not to be programmed (no file bytes in this
                        'address range), then pseudo file bytes are inserted to prevent erasing after each 256 register block
                        Select Case State.Fillers(reg)
                            ' All enables every address from 0 to Offsets, so any gaps are
                            ' programmed with the 255 fill value.
                            Case Filler.All
                                For i = 0 To State.Offsets(reg)
                                    If Not State.EnabledMap(reg, i) Then
                                        State.EnabledMap(reg, i) = True
                                    End If
                                Next
                            Case Filler.Loco
                                ' Loco enables only the Indices1 to Indices2 range, clipped to
                                ' 0..Offsets, before padding extends Offsets.
                                For i = State.Indices1(reg) To State.Indices2(reg)
                                    If (i >= 0) AndAlso (i <= State.Offsets(reg)) AndAlso (Not State.EnabledMap(reg, i)) Then
                                        State.EnabledMap(reg, i) = True
                                    End If
                                Next
                                'Add some padding to complete the last 256 register block
                                remainder = State.Offsets(reg) Mod 256
                                ' For example, Offsets 4672 has remainder 64, so 191 bytes of 255
                                ' are added and Offsets becomes 4863, the last address of its
                                ' 256-byte block. A pad running past the image size throws and is
                                ' reported by the Catch.
                                padCount = 255 - remainder
                                For padAddress = State.Offsets(reg) + 1 To State.Offsets(reg) + padCount
                                    State.ColorTable(reg, padAddress) = 255
                                    State.EnabledMap(reg, padAddress) = True
                                Next
                                State.Offsets(reg) = State.Offsets(reg) + padCount
                                ' The second range, Indices3 to Indices4, is enabled after
                                ' padding, so it is clipped against the larger Offsets.
                                For i = State.Indices3(reg) To State.Indices4(reg)
                                    If (i >= 0) AndAlso (i <= State.Offsets(reg)) AndAlso (Not State.EnabledMap(reg, i)) Then
                                        State.EnabledMap(reg, i) = True
                                    End If
                                Next
                        End Select
                        ' Levels gains 16 for each 16-byte row up to Offsets that has at least one
                        ' enabled byte. For example, Offsets 47 with bytes enabled only in rows 0
                        ' and 32 gives 32.
                        For i = 0 To State.Offsets(reg) Step 16
                            For j = 0 To 15
                                If State.EnabledMap(reg, i + j) Then
                                    State.Levels(reg) = State.Levels(reg) + 16
                                    Exit For
                                End If
                            Next
                        Next
                    End If

                Catch ex As Exception
                    ' Catches any error from decoding this register, such as a bad hex digit or an
                    ' index past the image, and fails the whole load.
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation, StringResources.LookupString(1433172829))
                    Return False
                End Try
            Next

            ' Reached only after every register had a matching EOF record and passed all checks.
            Return True
        End Function

        ''' <summary>
        ''' Recomputes the Intel HEX checksum as the two's complement of the low byte of the sum of
        ''' all bytes but the last. For example, for bytes 0, 0, 0, 1 the sum is 1, and (1 Xor 255)
        ''' + 1 = 255 matches a last byte of 255. A sum of 0 gives 256, which the final Mod turns
        ''' into 0.
        ''' </summary>
        Private Function IsValidChecksum(ByVal values() As Integer) As Boolean
            Dim sum As Integer
            Dim checksum As Integer
            Dim value As Integer

            checksum = values(UBound(values))
            For Each value In values
                sum = sum + value
            Next
            sum = sum - checksum
            sum = ((sum Mod 256) Xor 255) + 1
            sum = sum Mod 256

            If sum = checksum Then
                Return True
            End If
            Return False
        End Function

        ''' <summary>
        ''' Same calculation over a Byte array, but it returns the computed checksum instead of
        ''' comparing it. The array must still end with a checksum byte, because the last element is
        ''' subtracted from the total.
        ''' </summary>
        Private Function ComputeChecksum2(ByVal values() As Byte) As Integer
            Dim sum As Integer
            Dim checksum As Integer
            Dim value As Integer

            checksum = values(UBound(values))
            For Each value In values
                sum = sum + value
            Next
            sum = sum - checksum
            sum = ((sum Mod 256) Xor 255) + 1
            sum = sum Mod 256
            Return sum
        End Function

        ''' <summary>
        ''' Hex gives a single digit for 0 to 15, so those values get a prefix; larger values are
        ''' returned as Hex produces them.
        ''' </summary>
        Public Function FormatHex(ByVal value As Integer) As String
            Dim text As String

            text = Hex(value)
            If value <= 15 Then text = StringResources.LookupString(1433146302) & text
            Return text

        End Function

#Region "Verify thread"

#Region "Background Worker"
        ''' <summary>
        ''' The verify flag is passed as the worker argument and read back from e.Argument in
        ''' RunLoadInBackground. RunWorkerAsync throws if the worker is still busy, so a second
        ''' start before completion fails.
        ''' </summary>
        Friend Overrides Sub __nd8135d4d7916801dfde8c1c2(Optional ByVal verify As Boolean = True)
            ehy(False, False)
            ResetDevice()
            GetUpdateWorker().RunWorkerAsync(verify)
        End Sub

        ''' <summary>
        ''' Only requests cancellation; RunLoadInBackground marks the run cancelled after
        ''' RunProgramming returns, if the request is still pending.
        ''' </summary>
        Friend Overrides Sub OnReset()
            GetUpdateWorker().CancelAsync()
        End Sub

        Private Sub RunLoadInBackground(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
            Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
            _lastProgress = 0
            Dim verify As Boolean = CBool(e.Argument)

            ' When Caption matches, the polling thread is told to stop, and this worker waits 1 ms
            ' at a time until _isPolling clears. It then drops the thread reference and reads
            ' pending input before programming, all on the worker thread.
            If State.Caption = StringResources.LookupString(1433173457) Then
                System.Threading.Interlocked.Exchange(_stopRequested, True)
                Do While System.Threading.Interlocked.Read(_isPolling) = True : System.Threading.Thread.Sleep(1) : Loop
                _workerThread = Nothing
                ReadPendingInput()
            End If

            ' Setting e.Cancel makes the completed handler take its Cancelled branch, where
            ' e.Result is not read.
            e.Result = RunProgramming(worker, verify)
            If worker.CancellationPending Then e.Cancel = True 'Exit routine
        End Sub

        Private Sub ReportProgress(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
            ' Cached so the completion handler can repeat the last percentage and message.
            _lastProgress = e.ProgressPercentage
            _lastStatus = CType(e.UserState, String)
            RaiseProgress(Me, _lastStatus, _lastProgress)
        End Sub

        Private Sub HandleLoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
            ' Cancelled and Error are tested before e.Result is read, because reading Result on a
            ' cancelled or failed run throws.
            If e.Cancelled Then
                _lastStatus = StringResources.LookupString(1433252327)
                RaiseStatus(Me, _lastStatus, _lastProgress, False)
            ElseIf e.Error IsNot Nothing Then
                _lastStatus = String.Format(StringResources.LookupString(1433252300), e.Error.Message)
                RaiseStatus(Me, _lastStatus, _lastProgress, False)
            Else
                ' A successful run reports the last progress message together with the Boolean
                ' returned by RunProgramming.
                RaiseStatus(Me, _lastStatus, _lastProgress, CBool(e.Result))
            End If
        End Sub

#End Region

#End Region

    End Class

End Module
