Imports System.Management

Module SerialPortLookup
    Friend NotInheritable Class PortNameLoader

        ''' <summary>
        ''' Returns True only on an exact, case-sensitive match. A Nothing array gives False.
        ''' </summary>
        Private Function isUSBDeviceFound(ByVal intArr() As String, ByVal str As String) As Boolean
            Dim isUSBFound As Boolean = False
            Dim element As String
            ' first check if the array isn't null otherwise it will throw Null Reference Exception
            If intArr IsNot Nothing Then
                For Each element In intArr
                    If element = str Then
                        isUSBFound = True
                        Exit For
                    End If
                Next
            End If
            Return isUSBFound
        End Function

        Friend Sub LoadPortNames()
            Dim s As String
            Dim z As Integer
            Dim i As Integer = 0
            Dim Labels(0) As Integer
            Startup.FolderNames = IO.Ports.SerialPort.GetPortNames()

            ' put alphanumeric COM numbers in numeric order
            Try
                If Startup.FolderNames IsNot Nothing Then

                    For i = 0 To UBound(Startup.FolderNames)
                        If UCase(Startup.FolderNames(i)).StartsWith("COM") Then Startup.FolderNames(i) = Replace(UCase(Startup.FolderNames(i)), "COM", String.Empty)
                    Next

                    i = 0
                    ' Only names left purely numeric after stripping "COM" get a slot in Labels.
                    ' Others are skipped.
                    For Each val As String In Startup.FolderNames
                        If IsNumeric(val) Then
                            ReDim Preserve Labels(i)
                            Labels(i) = CInt(val)
                            i = i + 1
                        End If
                    Next
                    If i > 0 Then
                        i = 0
                        ' Sorting numbers rather than strings puts COM3 before COM10. For example,
                        ' "COM10","COM3" become 10,3, then 3,10, then "COM3","COM10".
                        Array.Sort(Labels)
                        For Each lb As Integer In Labels
                            ' This rebuilds the list from the sorted numbers, so names that were
                            ' not numeric are dropped from it.
                            ReDim Preserve Startup.FolderNames(i)
                            Startup.FolderNames(i) = "COM" & lb
                            i = i + 1
                        Next
                    End If

                End If
            Catch excp As Exception
                ' Each stage has its own Try, so a failure here is logged and the friendly-name
                ' lookups still run.
                LogCore.FileLogWriter.WriteEntry(excp.ToString)
            End Try
            ' now add the friendly USB names to the array elements
            If Startup.FolderNames IsNot Nothing Then
                z = UBound(Startup.FolderNames)
                ' FileNames runs parallel to FolderNames. The same index holds the friendly name
                ' for that port, and stays Nothing until one is found.
                ReDim Startup.FileNames(z)
            End If

            Dim p As String = Nothing

            ' Add new usb device names here...
            Try

                ' find the USB serial port devices
                Dim searcher As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_PnPEntity WHERE ClassGuid = '{4d36e978-e325-11ce-bfc1-08002be10318}' AND Description = 'USB Serial Port'")
                Dim myCollection As ManagementObjectCollection = _
                    searcher.Get()
                For Each Obj As ManagementObject In myCollection
                    p = Obj("Name").ToString()
                    s = Obj("Caption").ToString()

                    ' the device name carries the port in brackets, e.g. "USB Serial Port (COM3)"
                    Dim lp As Integer = p.LastIndexOf("(")
                    Dim rp As Integer = p.LastIndexOf(")")
                    If lp >= 0 AndAlso rp > lp Then p = p.Substring(lp + 1, rp - lp - 1)

                    ' now add new if found... make sure they are unique COM ports
                    If Not isUSBDeviceFound(Startup.FolderNames, p) Then   ' if not found, then add it into the array elements
                        ' update the array elements with this new USB info
                        z = z + 1

                        ' Both arrays grow together so their indices stay aligned.
                        ReDim Preserve Startup.FolderNames(z)
                        ReDim Preserve Startup.FileNames(z)

                        Startup.FolderNames(z) = p
                        Startup.FileNames(z) = s
                    Else ' found a duplicate set of COM string names... now check for proper and add
                        ' i walks FolderNames to find the index whose FileNames slot gets this
                        ' caption.
                        i = 0
                        For Each strg In Startup.FolderNames
                            If strg = p Then
                                Startup.FileNames(i) = s
                                Exit For
                            End If
                            i = i + 1
                        Next
                    End If

                Next Obj
            Catch excp As Exception
                LogCore.FileLogWriter.WriteEntry(excp.ToString)
            End Try

            ' now add the friendly Prolific USB names to the array elements
            Try

                ' add new Prolific USB devices here...
                Dim searcher As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_PnPEntity WHERE ClassGuid = '{4d36e978-e325-11ce-bfc1-08002be10318}' AND Description = 'Prolific USB-to-Serial Comm Port'")
                Dim myCollection As ManagementObjectCollection = _
                    searcher.Get()
                For Each Obj As ManagementObject In myCollection
                    p = Obj("Name").ToString()

                    If p.Contains("COM") Then

                        i = 0
                        For Each strg In Startup.FolderNames
                            If p.Contains("(" & strg & ")") Then
                                'it fits... but is the USB port already there... if not add the prolific Adaptor name for this com port
                                If Startup.FileNames(i) Is Nothing Then
                                    Startup.FileNames(i) = Obj("Caption")
                                End If

                                Exit For
                            End If
                            i = i + 1
                        Next

                    End If

                Next Obj
            Catch excp As Exception
                LogCore.FileLogWriter.WriteEntry(excp.ToString)
            End Try

        End Sub

    End Class
End Module
