' Formats communication events into timestamped text lines and writes them to one log file. Each
' logger class builds a line from a timestamp, a looked-up prefix, and either a message or the
' decimal values of a byte array, then passes it to FileLogWriter.Enqueue, which adds it to the
' shared queue. FileLogWriter.Start recreates the file, writes header entries straight to disk,
' and then starts a background thread that drains the queue into the file. Stop waits for that
' thread and writes out whatever is still queued, so Start must have run before Stop.
Imports System.IO

''' <summary>
''' Includes classes which implement logging to file.
''' </summary>
Module LogCore

    ''' <summary>
    ''' This queue is shared by every logger and by the writer thread. Each access in this module is
    ''' wrapped in SyncLock logQueue, so producers and the writer never touch it at the same time.
    ''' </summary>
    Private logQueue As Queue(Of String) = New Queue(Of String)

    ''' <summary>
    ''' Uses the Visual Basic Format function with a pattern taken from the string resources, so
    ''' every line in the file shares one timestamp layout.
    ''' </summary>
    Private Function FormatTimestamp(ByVal value As DateTime) As String
        Return Format(value, StringResources.LookupString(1433213602))
    End Function

#Region "BelrebexComPort"

    Public NotInheritable Class ByteDumpLogger

        Public Sub New()

        End Sub

        ''' <summary>
        ''' The number of bytes logged comes from data(1), not from the array length. With
        ''' data(1)=5, the loop logs data(0) through data(4). With data(1)=0, the range 0 to -1 is
        ''' empty and only the prefix is queued. The array must hold at least two bytes and at least
        ''' data(1) bytes.
        ''' </summary>
        Public Sub LogPacketBytes(ByVal data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                ' Every byte is appended as its decimal text after a separator string, so the byte
                ' 255 becomes the text 255 rather than a hex pair.
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213434)

                For index = 0 To data(1) - 1
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub

        ''' <summary>
        ''' Unlike LogPacketBytes, this logs the whole array because it loops up to UBound. Like
        ''' LogPacketBytes, it queues nothing until Startup.IsLoaded is true.
        ''' </summary>
        Public Sub LogRawBytes(ByVal data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213380)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub

        ''' <summary>
        ''' Text entries are queued without checking Startup.IsLoaded and without a null check on
        ''' message.
        ''' </summary>
        Public Sub LogText(ByVal message As String)
            Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213358) & message
            FileLogWriter.Enqueue(line)
        End Sub

        ''' <summary>
        ''' Skips the Startup.IsLoaded check, so these bytes are queued even before startup has
        ''' finished loading. A null array is still ignored.
        ''' </summary>
        Public Sub LogBytes(ByVal data As Byte())
            If (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213345)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub
    End Class


    Public NotInheritable Class SendLogger

        Public Sub New()

        End Sub

        ''' <summary>
        ''' All four byte methods here share one shape and differ only in their prefix. The two
        ''' IsLoaded-gated ones drop input until startup is loaded, while LogSentDump accepts it at
        ''' any time.
        ''' </summary>
        Public Sub LogSentBytes(ByVal data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213470)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub

        Public Sub LogSentPacket(ByVal data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213672)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub

        Public Sub LogSentText(ByVal message As String)
            Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213682) & message
            FileLogWriter.Enqueue(line)
        End Sub

        ''' <summary>
        ''' Has no Startup.IsLoaded gate, matching ByteDumpLogger.LogBytes.
        ''' </summary>
        Public Sub LogSentDump(ByVal data As Byte())
            If (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213637)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub
    End Class

#End Region

#Region "BelrebexComPort Receive"

    Public NotInheritable Class ReceiveLogger

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Mirrors SendLogger method for method, using receive-side prefixes so the two directions
        ''' can be told apart in the file.
        ''' </summary>
        Public Sub LogReceivedBytes(ByVal data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433212472)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub

        Public Sub LogReceivedPacket(ByVal data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433212418)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub

        Public Sub LogReceivedText(ByVal message As String)
            Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433212652) & message
            FileLogWriter.Enqueue(line)
        End Sub

        ''' <summary>
        ''' Has no Startup.IsLoaded gate, so received dumps are logged at any stage.
        ''' </summary>
        Public Sub LogReceivedDump(ByVal data As Byte())
            If (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433212671)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub

    End Class

#End Region

#Region "BELREBEX TCP IP"

    Public NotInheritable Class PacketDecoder

        Public Sub New()

        End Sub

        ''' <summary>
        ''' The ByRef parameter is only read and never reassigned, so the caller's array is left as
        ''' it was.
        ''' </summary>
        Public Sub LogFrameBytes(ByRef data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433212636)

                For index = 0 To data.Length - 1
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub


        ''' <summary>
        ''' Always queues the raw frame first and then adds a decoded line chosen by the third byte.
        ''' Cases 0 and 1 print data(3) in decimal. Case 4 prints four flags taken from data(3). The
        ''' codes 6, 8, 32 and 36, and any other code, add no decoded line.
        ''' </summary>
        Public Sub DecodeFrame(ByRef data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433212582)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
                ' The raw dump above sits outside the Try. Only the decode can fail, for example
                ' on a frame shorter than four bytes, and then the exception message is logged
                ' instead.
                Try
                    Select Case data(2)
                        Case 0
                            line = FormatTimestamp(Now) & StringResources.LookupString(1433212592) & CStr(data(3))
                            FileLogWriter.Enqueue(line)
                        Case 1
                            line = FormatTimestamp(Now) & StringResources.LookupString(1433212780) & CStr(data(3))
                            FileLogWriter.Enqueue(line)
                        Case 4
                            ' The flags are tested in the order 0x80, 0x20, 0x40, 0x10, not by
                            ' falling bit value. For data(3)=&HA0, the line reads True, True,
                            ' False, False.
                            line = FormatTimestamp(Now) & StringResources.LookupString(1433212744) & CStr((data(3) And &H80) <> 0) _
                             & StringResources.LookupString(1433212731) & CStr((data(3) And &H20) <> 0) _
                             & StringResources.LookupString(1433212674) & CStr((data(3) And &H40) <> 0) _
                             & StringResources.LookupString(1433212905) & CStr((data(3) And &H10) <> 0) _
                             & StringResources.LookupString(1433153540)
                            FileLogWriter.Enqueue(line)

                        Case 6
                        Case 8
                        Case 32
                        Case 36

                        Case Else
                    End Select


                Catch ex As Exception
                    ' The exception text is queued without a timestamp or prefix, unlike every
                    ' other entry.
                    line = ex.Message.ToString
                    FileLogWriter.Enqueue(line)
                End Try
            End If
        End Sub

        Public Sub LogFrameText(ByRef message As String)
            ' Uses the same prefix as ResponseDecoder.LogResponseText, so the two sources cannot
            ' be told apart by prefix.
            Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433212919) & message
            FileLogWriter.Enqueue(line)
        End Sub

        ''' <summary>
        ''' Shares its prefix with ResponseDecoder.LogResponseDump but, unlike the other dump
        ''' variants, it checks Startup.IsLoaded.
        ''' </summary>
        Public Sub LogFrameDump(ByRef data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433212874)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub
    End Class



#End Region


#Region "TCP Server"

    ''' <summary>
    ''' This class provides logging to file functionality for TCP Connection
    ''' </summary>
    Public NotInheritable Class TaggedLogger
        ''' <summary>
        ''' The two tags are fixed at construction and are written into every line this instance
        ''' produces, which separates the output of several connections sharing one file.
        ''' </summary>
        Private primaryTag As String
        Private secondaryTag As String


        Public Sub New(ByVal primary As String, ByVal secondary As String)
            primaryTag = primary
            secondaryTag = secondary
        End Sub

        Public Sub LogTaggedPacket(ByVal data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                ' The line starts with the prefix, then primaryTag, a separator, secondaryTag and
                ' the same separator again, followed by the bytes.
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213341) _
                             & primaryTag & StringResources.LookupString(1433185224) & secondaryTag & StringResources.LookupString(1433185224)

                ' As in ByteDumpLogger.LogPacketBytes, the count comes from data(1), so the array
                ' needs at least two bytes and at least data(1) entries.
                For index = 0 To data(1) - 1
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub

        Public Sub LogTaggedBytes(ByVal data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213540) _
                    & primaryTag & StringResources.LookupString(1433185224) & secondaryTag & StringResources.LookupString(1433185224)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub

        Public Sub LogTaggedText(ByVal message As String)
            ' After secondaryTag, the text variant uses a different separator from the byte
            ' variants.
            Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213509) _
                 & primaryTag & StringResources.LookupString(1433185224) & secondaryTag & StringResources.LookupString(1433213524) & message
            FileLogWriter.Enqueue(line)
        End Sub

        ''' <summary>
        ''' The only tagged method without a Startup.IsLoaded gate.
        ''' </summary>
        Public Sub LogTaggedDump(ByVal data As Byte())
            If (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213483) _
                    & primaryTag & StringResources.LookupString(1433185224) & secondaryTag & StringResources.LookupString(1433185224)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub
    End Class
#End Region

#Region "Server Commands"

    ''' <summary>
    ''' This class provides logging to file functionality for Remote Commands Connection
    ''' </summary>
    Public NotInheritable Class ResponseDecoder

        Public Sub New()

        End Sub


        Public Sub LogResponseBytes(ByRef data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213066)

                For index = 0 To data.Length - 1
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub

        ''' <summary>
        ''' Follows the same decode rules as PacketDecoder.DecodeFrame. Its own prefixes mark the
        ''' start of the dump and the lines for codes 0, 1 and 4, while the flag captions and the
        ''' closing text are shared with DecodeFrame.
        ''' </summary>
        Public Sub DecodeResponse(ByRef data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433213073)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
                Try
                    Select Case data(2)
                        Case 0
                            line = FormatTimestamp(Now) & StringResources.LookupString(1433213304) & CStr(data(3))
                            FileLogWriter.Enqueue(line)
                        Case 1
                            line = FormatTimestamp(Now) & StringResources.LookupString(1433213265) & CStr(data(3))
                            FileLogWriter.Enqueue(line)
                        Case 4
                            line = FormatTimestamp(Now) & StringResources.LookupString(1433213194) & CStr((data(3) And &H80) <> 0) _
                             & StringResources.LookupString(1433212731) & CStr((data(3) And &H20) <> 0) _
                             & StringResources.LookupString(1433212674) & CStr((data(3) And &H40) <> 0) _
                             & StringResources.LookupString(1433212905) & CStr((data(3) And &H10) <> 0) _
                             & StringResources.LookupString(1433153540)
                            FileLogWriter.Enqueue(line)

                        Case 6
                        Case 8
                        Case 32
                        Case 36

                        Case Else
                    End Select

                Catch ex As Exception
                    ' As in DecodeFrame, a decode failure is logged as the bare exception message.
                    line = ex.Message.ToString
                    FileLogWriter.Enqueue(line)
                End Try
            End If
        End Sub


        ''' <summary>
        ''' Its prefix is identical to PacketDecoder.LogFrameText.
        ''' </summary>
        Public Sub LogResponseText(ByRef message As String)
            Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433212919) & message
            FileLogWriter.Enqueue(line)
        End Sub

        ''' <summary>
        ''' Uses the same prefix and the same Startup.IsLoaded gate as PacketDecoder.LogFrameDump.
        ''' </summary>
        Public Sub LogResponseDump(ByRef data As Byte())
            If Startup.IsLoaded AndAlso (data IsNot Nothing) Then
                Dim index As Integer
                Dim line As String = FormatTimestamp(Now) & StringResources.LookupString(1433212874)

                For index = 0 To UBound(data)
                    line = line & StringResources.LookupString(1433161323) & CStr(data(index))
                Next
                FileLogWriter.Enqueue(line)
            End If
        End Sub
    End Class
#End Region

    Public NotInheritable Class FileLogWriter

        Private Shared logWriter As StreamWriter
        ''' <summary>
        ''' The path is built once when the class is first used, from the documents root and a
        ''' looked-up file name. Every later open or append uses this same path.
        ''' </summary>
        Private Shared logFilePath As String = Startup.DocumentsRootPath & StringResources.LookupString(1433212838)
        Private Shared writerThread As Threading.Thread
        ''' <summary>
        ''' While stopped is True or writerThread is Nothing, WriteEntry appends directly to the
        ''' file instead of queueing. WriterLoop keeps running only while stopped reads as 0 through
        ''' Interlocked.Read.
        ''' </summary>
        Private Shared stopped As Boolean
        ''' <summary>
        ''' CheckDeviceState reads GetIsRunning on this instance to decide whether queued writing
        ''' should be on.
        ''' </summary>
        Private Shared WithEvents BELREBEX As DeviceProtocol.BelrebexDevice = New DeviceProtocol.BelrebexDevice
        ''' <summary>
        ''' Serialises every open, write and close of the log file, so direct appends from callers
        ''' never interleave with the writer thread's flushes.
        ''' </summary>
        Private Shared fileLock As Object = New Object

        Public Sub New()

        End Sub

        ''' <summary>
        ''' The order of steps matters. Setting stopped first makes the header WriteEntry calls go
        ''' straight to disk. Clearing it again and starting the thread then switches every later
        ''' WriteEntry call to the queue.
        ''' </summary>
        Public Shared Sub Start()
            Dim flagValue As Object
            flagValue = stopped
            Threading.Interlocked.Exchange(flagValue, True)
            stopped = flagValue

            ' Deletes any earlier log, so each Start begins with an empty file.
            If System.IO.File.Exists(logFilePath) Then
                System.IO.File.Delete(logFilePath)
            End If

            SyncLock fileLock
                ' Creates the empty file and closes it at once, because AppendToFile reopens the
                ' path for each write.
                logWriter = System.IO.File.CreateText(logFilePath)
                logWriter.Close()
            End SyncLock

            WriteEntry(StringResources.LookupString(1433212851) & ProjectInstances.GetKf().Info.Version.ToString)
            ' The value is scaled with integer division by 1024*1024, which truncates. For
            ' example, 3,221,225,472 becomes 3072.
            WriteEntry(StringResources.LookupString(1433213039) & CStr(CLng(ProjectInstances.GetNr().Info.TotalPhysicalMemory) \ (1024 * 1024)) & StringResources.LookupString(1433213027))
            WriteEntry(StringResources.LookupString(1433213050) & System.Environment.OSVersion.VersionString)
            WriteEntry(StringResources.LookupString(1433213007) & ProjectInstances.GetNr().Info.OSVersion)
            WriteEntry(StringResources.LookupString(1433213020) & ProjectInstances.GetNr().Info.OSPlatform)

            flagValue = stopped
            Threading.Interlocked.Exchange(flagValue, False)
            stopped = flagValue


            writerThread = New System.Threading.Thread(AddressOf WriterLoop)
            ' As a background thread, the writer does not keep the process alive. Entries still
            ' queued at exit are only written if Stop runs.
            writerThread.IsBackground = True
            writerThread.Start()

            ' This is the first entry that goes through the queue, since stopped is now False and
            ' writerThread is set.
            WriteEntry(StringResources.LookupString(1433212971))

        End Sub

        Public Shared Sub [Stop]()
            Dim flagValue As Object

            flagValue = stopped
            ' Records whether writing was active before it is switched off, so the join and final
            ' flush happen only once.
            Dim previous As Object = Threading.Interlocked.Exchange(flagValue, True)
            stopped = flagValue
            If previous = False Then
                ' Join returns after WriterLoop sees the flag and leaves its loop. The flush that
                ' follows writes any entries the loop did not reach. This needs writerThread to be
                ' set by Start.
                writerThread.Join()
                FlushQueue()
                AppendToFile(FormatTimestamp(Now) & StringResources.LookupString(1433212981))
            End If
            ' This closing line is appended on every call, even when writing was already stopped.
            AppendToFile(FormatTimestamp(Now) & StringResources.LookupString(1433212950))
        End Sub

        ''' <summary>
        ''' Entries queued before Start are kept, and the writer thread writes them once it starts.
        ''' </summary>
        Friend Shared Sub Enqueue(ByVal message As String)
            SyncLock logQueue
                logQueue.Enqueue(message)
            End SyncLock
        End Sub

        ''' <summary>
        ''' The whole queue is drained into one string under the lock, and the file is written only
        ''' after the lock is released, so loggers are not blocked during disk I/O. Queued "A" and
        ''' "B" become A, terminator, B, terminator in a single append.
        ''' </summary>
        Private Shared Sub FlushQueue()
            Dim text As String = String.Empty

            SyncLock logQueue
                If logQueue.Count > 0 Then
                    Do Until logQueue.Count = 0
                        text = text & logQueue.Dequeue & StringResources.LookupString(1433153564)
                    Loop
                End If
            End SyncLock

            If text <> String.Empty Then
                AppendToFile(text)
            End If
        End Sub


        ''' <summary>
        ''' Adds the timestamp and a looked-up separator, then queues the entry or writes it
        ''' directly depending on the writer state. A direct write adds the same terminator that
        ''' FlushQueue puts after each queued entry.
        ''' </summary>
        Public Shared Sub WriteEntry(ByVal message As String)
            Dim hasThread As Boolean
            Dim stopValue As Long

            message = FormatTimestamp(Now) & StringResources.LookupString(1433213171) & message
            hasThread = Not (writerThread Is Nothing)
            stopValue = Threading.Interlocked.Read(stopped)
            ' Both conditions must hold for queueing. Before Start, or after Stop, the entry lands
            ' in the file immediately.
            If hasThread And stopValue = 0 Then
                Enqueue(message)
            Else
                AppendToFile(message & StringResources.LookupString(1433153564))

            End If
        End Sub

        ''' <summary>
        ''' Opens the file in append mode, writes, flushes and closes on every call. Nothing stays
        ''' open between calls, and each write is on disk before the lock is released.
        ''' </summary>
        Private Shared Sub AppendToFile(ByVal text As String)
            SyncLock fileLock
                logWriter = System.IO.File.AppendText(logFilePath)
                logWriter.Write(text)
                logWriter.Flush()
                logWriter.Close()
            End SyncLock
        End Sub


        ''' <summary>
        ''' Only does anything when stopped was True. It then restarts a background writer and logs
        ''' that writing has resumed.
        ''' </summary>
        Private Shared Sub ResumeWriter()
            Dim flagValue As Object
            flagValue = stopped
            Dim previous As Object = Threading.Interlocked.Exchange(flagValue, False)
            stopped = flagValue
            If previous = True Then
                writerThread = New System.Threading.Thread(AddressOf WriterLoop)
                writerThread.IsBackground = True
                writerThread.Start()
                WriteEntry(StringResources.LookupString(1433213125))
            End If
        End Sub

        ''' <summary>
        ''' Queued writing follows BELREBEX.GetIsRunning. Each branch acts only when the flag changes, so
        ''' repeated calls in the same state write nothing. The stop branch does not join the
        ''' thread; WriterLoop exits on its next check of the flag.
        ''' </summary>
        Private Shared Sub CheckDeviceState()
            Dim flagValue As Object
            Dim previous As Object
            Dim expected As Boolean = True
            Dim isRunning As Boolean = BELREBEX.GetIsRunning()

            If isRunning = False Then
                flagValue = stopped
                previous = Threading.Interlocked.Exchange(flagValue, True)
                stopped = flagValue
                If previous = False Then
                    FlushQueue()
                    AppendToFile(FormatTimestamp(Now) & StringResources.LookupString(1433213100))
                End If
            ElseIf isRunning = expected Then
                flagValue = stopped
                previous = Threading.Interlocked.Exchange(flagValue, False)
                stopped = flagValue
                If previous = True Then
                    ' Unlike Start and ResumeWriter, this thread keeps the default foreground
                    ' setting, so it can hold the process open until the flag stops it.
                    writerThread = New System.Threading.Thread(AddressOf WriterLoop)
                    writerThread.Start()
                    WriteEntry(StringResources.LookupString(1433213125))
                End If

            End If
        End Sub

        ''' <summary>
        ''' Runs until stopped becomes True. At most one flush happens per pass, and the loop pauses
        ''' 500 ms whenever the queue is empty, so a new entry can wait about half a second before
        ''' it reaches the file.
        ''' </summary>
        Private Shared Sub WriterLoop()
            Dim pending As Integer = 0

            ' Lower priority keeps log writing behind the threads that produce the entries.
            Threading.Thread.CurrentThread.Priority = Threading.ThreadPriority.BelowNormal

            Do While (Threading.Interlocked.Read(stopped) = 0)
                SyncLock logQueue
                    pending = logQueue.Count

                    If pending = 0 Then
                        ' Clear and TrimExcess run only on an already empty queue, so they release
                        ' spare capacity left after a burst without losing any entry.
                        logQueue.Clear()
                        logQueue.TrimExcess()
                    End If

                End SyncLock

                If pending > 0 Then
                    ' The flush runs outside the lock taken above. Entries added in between are
                    ' still written, because FlushQueue takes the lock again and drains
                    ' everything.
                    FlushQueue()
                Else
                    Threading.Thread.Sleep(500)
                End If

            Loop


        End Sub

    End Class

End Module
