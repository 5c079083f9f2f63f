Imports System.Threading

Module DeviceTables

    Friend NotInheritable Class StateTableLoader

        Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice
        Private WithEvents SX As DeviceProtocol.SxDevice

        Private pmt1 As Byte()
        Private pmt2 As Byte()
        Private pmt3 As Byte()
        Private pmtFX As Byte()
        Private pmtFB As Byte()

        Private pmtLock As Object
        Private pmtInit As Boolean

        Sub New()
            BELREBEX = Startup.GetSession()
            SX = New DeviceProtocol.SxDevice

            pmt1 = New Byte(&H7F) {}
            pmt2 = New Byte(&H2710 - 1) {}
            pmt3 = New Byte(&H2710 - 1) {}
            pmtFX = New Byte(&H2710 - 1) {}
            pmtFB = New Byte(&H2710 - 1) {}

            pmtLock = New Object
        End Sub

#Region "INI"

        Public Sub RebuildTables() Handles BELREBEX.Refreshed
            ClearDirty()
            ReDim pmt1(&H7F)
            ReDim pmt2(&H270F)
            ReDim pmt3(&H270F)
            ReDim pmtFX(&H270F)
            ReDim pmtFB(&H270F)

            Dim pmp As Byte
            Dim pmv As Byte

            Interlocked.Exchange(pmt1(0), SX.PeekCell(0, &H1))

            For pmp = 1 To 103
                If BELREBEX.GetGroup(pmp) > 0 AndAlso BELREBEX.GetGroup(pmp) <> &H1F Then
                    pmv = CByte(BELREBEX.GetFlagsB(pmp))
                    pmtBankSelHandler(pmp, pmv)
                    BELREBEX.SetFlagsB(pmp, pmv)
                    pmv = CByte(BELREBEX.GetStatus(pmp))
                    pmtProgramSelHandler(pmp, pmv)
                    BELREBEX.SetStatus(pmp, pmv)
                    pmv = CByte(BELREBEX.GetRank(pmp))
                    pmtScaleBitHandler(pmp, pmv)
                    BELREBEX.SetRank(pmp, pmv)
                Else
                    Interlocked.Exchange(pmt1(pmp), SX.PeekCell(pmp, &H1))
                End If
            Next

            For pmp = &H68 To &H6F
                Interlocked.Exchange(pmt1(pmp), SX.PeekCell(pmp, &H1))
            Next

            If BELREBEX.GetIsRunning() Then MarkDirty()

        End Sub

        Public Sub MarkDirty()
            Interlocked.Exchange(pmtInit, True)
        End Sub

        Public Sub ClearDirty()
            Interlocked.Exchange(pmtInit, False)
        End Sub

#End Region


#Region "Handlers"

        Private Sub pmaHandler(ByVal pmpayload1 As Byte, ByVal pmpayload2 As Byte, ByVal pmpayload3 As Byte) Handles SX.CellWritten

            Dim pmExcepNotify As Boolean = False
            Dim pmExceptionMode As Boolean
            Dim pmFlags, pmFB, pmFX, pmpayload4Col1 As Byte

            Select Case pmpayload3

                Case 0

                    SyncLock pmtLock

                        If Interlocked.Exchange(pmt1(pmpayload1), pmpayload2) <> pmpayload2 Then

                            pmExcepNotify = True

                            If pmpayload1 > 0 AndAlso pmpayload1 < &H68 AndAlso BELREBEX.GetGroup(pmpayload1) > 0 AndAlso BELREBEX.GetGroup(pmpayload1) <> &H1F Then

                                Dim pmCoarseKvllSet As Integer
                                Dim pmManipKvllSet As Byte

                                pmExceptionMode = True

                                pmManipKvllSet = pmpayload2 And &H1F

                                pmCoarseKvllSet = BELREBEX.GetOrder(pmpayload1)

                                Select Case pmCoarseKvllSet
                                    Case &HE
                                        If pmManipKvllSet <= &H1C Then
                                            pmpayload4Col1 = Math.Ceiling(pmManipKvllSet / 2)
                                        Else
                                            pmpayload4Col1 = &HE
                                        End If
                                    Case &H1C
                                        If pmManipKvllSet <= &H1C Then
                                            pmpayload4Col1 = pmManipKvllSet
                                        Else
                                            pmpayload4Col1 = &H1C
                                        End If
                                    Case &H1F
                                        pmpayload4Col1 = pmManipKvllSet
                                    Case &H7E, &H7F
                                        pmpayload4Col1 = pmManipKvllSet * 4
                                End Select

                                Interlocked.Exchange(pmt3(pmpayload1), CByte((pmpayload2 And &H20) \ &H20))
                                Interlocked.Exchange(pmt2(pmpayload1), pmpayload4Col1)
                                Interlocked.Exchange(pmtFX(pmpayload1), CByte(Interlocked.Read(pmtFX(pmpayload1) And &HFC) Or pmpayload2 \ &H40))

                                pmFB = Interlocked.Read(pmt3(pmpayload1))
                                pmFX = Interlocked.Read(pmt2(pmpayload1))
                                pmFlags = Interlocked.Read(pmtFX(pmpayload1))

                            Else

                                pmExceptionMode = False

                                pmpayload4Col1 = pmpayload2

                            End If

                        End If

                    End SyncLock

                    If pmExcepNotify And Interlocked.Read(pmtInit) Then
                        If pmExceptionMode Then
                            BELREBEX.SetStatus(pmpayload1, pmFB)
                            BELREBEX.SetFlagsB(pmpayload1, pmFX)
                            BELREBEX.SetRank(pmpayload1, pmFlags)
                        Else
                            SX.WriteCell(pmpayload1, 1, pmpayload4Col1)
                        End If
                    End If

                Case 1

                    SyncLock pmtLock

                        If Not (pmpayload1 > 0 AndAlso pmpayload1 < &H68 AndAlso BELREBEX.GetGroup(pmpayload1) > 0 AndAlso BELREBEX.GetGroup(pmpayload1) <> &H1F) AndAlso Interlocked.Exchange(pmt1(pmpayload1), pmpayload2) <> pmpayload2 Then
                            pmExcepNotify = True
                            pmpayload4Col1 = pmpayload2
                        End If

                    End SyncLock

                    If pmExcepNotify And Interlocked.Read(pmtInit) Then SX.WriteCell(pmpayload1, 0, pmpayload4Col1)

            End Select

        End Sub

        Private Sub pmtRunningChanged(ByRef pmRunning As Boolean) Handles BELREBEX.Count
            If pmRunning Then
                MarkDirty()
            Else
                ClearDirty()
            End If
        End Sub

#End Region


#Region "CarrierBit"

        Private Sub pmtBankSelHandler(ByRef pmpayload1 As Integer, ByRef pmpayload2 As Byte) Handles BELREBEX.Record

            Dim pmNotifyMirror As Boolean = False
            Dim pmValue, pmpayload4Col1 As Byte

            SyncLock pmtLock

                If Interlocked.Exchange(pmt2(pmpayload1), pmpayload2) <> pmpayload2 AndAlso BELREBEX.GetGroup(pmpayload1) > 0 AndAlso BELREBEX.GetGroup(pmpayload1) <> &H1F AndAlso pmpayload1 > 0 AndAlso pmpayload1 < &H68 Then

                    Dim pmKvllSet As Integer

                    pmNotifyMirror = True
                    pmKvllSet = BELREBEX.GetOrder(pmpayload1)

                    Select Case pmKvllSet
                        Case &HE
                            If pmpayload2 <= &HE Then
                                pmpayload4Col1 = pmpayload2 * 2
                            Else
                                pmpayload4Col1 = &H1C
                            End If
                        Case &H1C
                            If pmpayload2 <= &H1C Then
                                pmpayload4Col1 = pmpayload2
                            Else
                                pmpayload4Col1 = &H1C
                            End If
                        Case &H1F
                            pmpayload4Col1 = pmpayload2
                        Case &H7E, &H7F
                            pmpayload4Col1 = pmpayload2 \ 4
                    End Select

                    Interlocked.Exchange(pmt1(pmpayload1), CByte(Interlocked.Read(pmt1(pmpayload1) And &HE0) Or pmpayload4Col1))
                    pmValue = Interlocked.Read(pmt1(pmpayload1))

                End If

            End SyncLock

            If pmNotifyMirror And Interlocked.Read(pmtInit) Then
                SX.WriteCell(pmpayload1, 0, pmValue)
            End If
        End Sub

#End Region


#Region "PX"

        Private Sub pmtProgramSelHandler(ByRef pmpayload1 As Integer, ByRef pmpayload2 As Byte) Handles BELREBEX.Device

            Dim pmNotifyMirror As Boolean = False
            Dim pmValue As Byte

            SyncLock pmtLock
                If Interlocked.Exchange(pmt3(pmpayload1), pmpayload2) <> pmpayload2 AndAlso BELREBEX.GetGroup(pmpayload1) > 0 AndAlso BELREBEX.GetGroup(pmpayload1) <> &H1F AndAlso pmpayload1 > 0 AndAlso pmpayload1 < &H68 Then

                    pmNotifyMirror = True
                    Interlocked.Exchange(pmt1(pmpayload1), CByte(Interlocked.Read(pmt1(pmpayload1) And &HDF) Or pmpayload2 * &H20))

                    pmValue = Interlocked.Read(pmt1(pmpayload1))

                End If
            End SyncLock

            If pmNotifyMirror And Interlocked.Read(pmtInit) Then
                SX.WriteCell(pmpayload1, 0, pmValue)
            End If

        End Sub

#End Region

#Region "FB"

        Private Sub pmtScaleBitHandler(ByRef pmpayload1 As Integer, ByRef pmpayload2 As Byte) Handles BELREBEX.Timeout

            Dim pmNotifyMirror As Boolean = False
            Dim pmValue As Byte

            SyncLock pmtLock

                If Interlocked.Exchange(pmtFX(pmpayload1), pmpayload2) <> pmpayload2 AndAlso BELREBEX.GetGroup(pmpayload1) > 0 AndAlso BELREBEX.GetGroup(pmpayload1) <> &H1F AndAlso pmpayload1 > 0 AndAlso pmpayload1 < &H68 Then

                    pmNotifyMirror = True
                    Interlocked.Exchange(pmt1(pmpayload1), CByte(Interlocked.Read(pmt1(pmpayload1) And &H3F) Or (pmpayload2 And &H3) * &H40))
                    pmValue = Interlocked.Read(pmt1(pmpayload1))

                End If

            End SyncLock

            If pmNotifyMirror And Interlocked.Read(pmtInit) Then
                SX.WriteCell(pmpayload1, 0, pmValue)
            End If

        End Sub

#End Region

    End Class

    Friend NotInheritable Class BusMapTable

        Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice
        Private WithEvents SX As DeviceProtocol.SxDevice

        Private pmt1(,) As Boolean
        Private pmt2(,) As Byte
        Private XLD As SYNOLIA.BELREBEXDataDataSet
        Private XDB As BusMapperAdapter
        Private pmtLock As Object
        Private pmtInit As Boolean

        Sub New()
            BELREBEX = Startup.GetSession()
            SX = New DeviceProtocol.SxDevice
            pmt1 = New Boolean(&H6F, &H8) {}
            pmt2 = New Byte(&H7F, &HFF) {}
            XLD = New SYNOLIA.BELREBEXDataDataSet
            XDB = New BusMapperAdapter
            pmtLock = New Object
            AddHandler DeviceProtocol.SxDevice.ResetStarting, AddressOf RebuildBusMap
            AddHandler DeviceProtocol.SxDevice.CellWritten, AddressOf pmaHandler
        End Sub

#Region "INI"

        Public Sub RebuildBusMap()

            ClearDirty()
            XDB.Connection.ConnectionString = Startup.QuotedInstallPath

            ReDim pmt1(&H6F, &H8)
            ReDim pmt2(&H7F, &H8)

            Dim Db As Boolean
            Dim cv As Byte
            Dim cx As Byte
            Dim row, IK As Byte

            For cx = 0 To &H6F
                For cv = 0 To &H8
                    Interlocked.Exchange(pmt2(cx, cv), SX.PeekCell(cx, cv))
                Next
            Next

            XDB.Fill(XLD.BusMapper)

            For Each Nx As DataRow In XDB.GetData()
                row = Nx(0)
                Db = False
                IK = 0
                For cx = 1 To 8
                    pmt1(row, cx) = Nx(cx)
                    If pmt1(row, cx) Then
                        Db = True
                        IK = IK Or Interlocked.Read(pmt2(row, cx))
                    End If
                Next

                If Db Then
                    For cx = 1 To 8
                        If pmt1(row, cx) Then pmaHandler(row, IK, cx)
                    Next
                End If

            Next

            MarkDirty()

        End Sub

        Public Sub MarkDirty()
            Interlocked.Exchange(pmtInit, True)
        End Sub

        Public Sub ClearDirty()
            Interlocked.Exchange(pmtInit, False)
        End Sub

#End Region

#Region "Handlers"

        Private Sub pmaHandler(ByVal pmX As Byte, ByVal pmY As Byte, ByVal pmZ As Byte)

            If pmX <= &H6F And pmZ <= 8 And pmZ > 0 Then

                Dim pmSent() As Boolean
                Dim pmI As Integer

                If pmt1(pmX, pmZ) And Not Interlocked.Read(pmt2(pmX, pmZ)) = pmY Then

                    pmSent = New Boolean(8) {}

                    SyncLock pmtLock
                        If Interlocked.Exchange(pmt2(pmX, pmZ), pmY) <> pmY Then
                            For pmI = 1 To 8
                                If Not pmI = pmZ And pmt1(pmX, pmI) Then
                                    Interlocked.Exchange(pmt2(pmX, pmI), pmY)
                                    pmSent(pmI) = True
                                End If
                            Next
                        End If
                    End SyncLock

                    If Interlocked.Read(pmtInit) Then
                        For pmI = 1 To 8
                            If pmt1(pmX, pmI) And Not pmI = pmZ And pmSent(pmI) Then
                                SX.WriteCell(pmX, pmI, pmY)
                            End If
                        Next
                    End If

                End If
            End If
        End Sub

        Private Sub pmtRunningChanged(ByRef pmRunning As Boolean)
            If pmRunning Then
                MarkDirty()
            Else
                ClearDirty()
            End If
        End Sub

#End Region

    End Class

    Friend NotInheritable Class RouteTable

        Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice
        Private WithEvents SX As DeviceProtocol.SxDevice

        Private pmt1(,) As Integer
        Private pmt3(,) As Integer
        Private pmt4(,) As Integer
        Private pmtMap(,) As Byte
        Private pmt2(,) As Byte
        Private pmX0 As Byte()
        Private pmX1 As Byte()
        Private pmX2 As Byte()
        Private pmNB As Byte()
        Private pmNA As Byte()
        Private XLD As SYNOLIA.BELREBEXDataDataSet
        Private XDB As LocoStatusSource
        Private pmtLock As Object
        Private pmtInit As Boolean

        Sub New()
            BELREBEX = Startup.GetSession()
            SX = New DeviceProtocol.SxDevice
            pmt1 = New Integer(&H67, 16) {}
            pmt3 = New Integer(&H67, 16) {}
            pmt4 = New Integer(&H67, 16) {}
            pmtMap = New Byte(&H270F, 16) {}
            pmt2 = New Byte(&H7F, &HFF) {}
            pmX0 = New Byte(&H270F) {}
            pmX1 = New Byte(&H270F) {}
            pmX2 = New Byte(&H270F) {}
            pmNB = New Byte(&H270F) {}
            pmNA = New Byte(&H270F) {}
            XLD = New SYNOLIA.BELREBEXDataDataSet
            XDB = New LocoStatusSource
            pmtLock = New Object
        End Sub

#Region "INI"

        Public Sub RebuildRouteMap() Handles BELREBEX.Refreshed

            ClearDirty()
            XDB.Connection.ConnectionString = Startup.QuotedInstallPath

            ReDim pmt1(&H67, 8)
            ReDim pmt3(&H67, 8)
            ReDim pmt4(&H67, 8)
            ReDim pmtMap(&H270F, 8)
            ReDim pmt2(&H7F, 8)
            ReDim pmX0(&H270F)
            ReDim pmX1(&H270F)
            ReDim pmX2(&H270F)
            ReDim pmNB(&H270F)
            ReDim pmNA(&H270F)

            Dim Db As Boolean
            Dim cv As Byte
            Dim C As Byte
            Dim D0 As Integer
            Dim D1 As Byte
            Dim pmv As Byte

            For C = 0 To &H67
                For cv = 0 To 8
                    Interlocked.Exchange(pmt2(C, cv), SX.PeekCell(C, cv))
                Next
            Next

            XDB.Fill(XLD.Translater)
            For Each Nx As DataRow In XDB.GetData()
                D0 = Nx(0)
                Db = False
                For C = 1 To 8
                    If Nx(C + 3) = True Then
                        D1 = Nx(1)
                        pmt1(D1, C) = D0
                        pmtMap(D0, C) = D1
                        If Nx(2) = True AndAlso D1 < &H67 Then
                            pmt3(D1 + 1, C) = D0
                        End If
                        If Nx(3) = True AndAlso D1 < &H66 Then
                            pmt4(D1 + 2, C) = D0
                        End If
                        Db = True
                    End If
                Next

                If Db Then
                    pmv = CByte(BELREBEX.GetFlagsB(D0))
                    pmtBankSelHandler(D0, pmv)
                    BELREBEX.SetFlagsB(D0, pmv)
                    pmv = CByte(BELREBEX.GetStatus(D0))
                    pmtProgramSelHandler(D0, pmv)
                    BELREBEX.SetStatus(D0, pmv)
                    pmv = CByte(BELREBEX.GetRank(D0))
                    pmtScaleBitHandler(D0, pmv)
                    BELREBEX.SetRank(D0, pmv)
                    pmv = CByte(BELREBEX.GetWeight(D0))
                    pmtWeightHandler(D0, pmv)
                    BELREBEX.SetWeight(D0, pmv)
                End If

            Next

            If BELREBEX.GetIsRunning() Then MarkDirty()

        End Sub

        Public Sub MarkDirty()
            Interlocked.Exchange(pmtInit, True)
        End Sub

        Public Sub ClearDirty()
            Interlocked.Exchange(pmtInit, False)
        End Sub

#End Region

#Region "Handlers"

        Private Sub pmaHandler(ByVal pmpayload1 As Byte, ByVal pmpayload2 As Byte, ByVal pmpayload3 As Byte) Handles SX.CellWritten

            Dim pmN0, pmN1, pmN2 As Boolean
            Dim pmB1, pmC1, pmC2, pmB2, pmFlags0, pmFB0, pmFX0, pmpayload4Col1 As Byte
            Dim pmD1, pmD2, pmD3 As Integer

            If pmpayload3 <= 8 Then

                Dim pmManipKvllSet As Byte
                Dim pmCoarseKvllSet As Integer

                SyncLock pmtLock
                    If Interlocked.Exchange(pmt2(pmpayload1, pmpayload3), pmpayload2) <> pmpayload2 AndAlso pmpayload1 > 0 AndAlso pmpayload1 < &H68 Then

                        pmD1 = pmt1(pmpayload1, pmpayload3)
                        pmD2 = pmt3(pmpayload1, pmpayload3)
                        pmD3 = pmt4(pmpayload1, pmpayload3)

                        If pmD1 > 0 AndAlso BELREBEX.GetGroup(pmD1) > 0 AndAlso BELREBEX.GetGroup(pmD1) <> &H1F Then

                            pmN0 = True
                            pmManipKvllSet = pmpayload2 And &H1F
                            pmCoarseKvllSet = BELREBEX.GetOrder(pmD1)

                            Select Case pmCoarseKvllSet
                                Case &HE
                                    If pmManipKvllSet <= &H1C Then
                                        pmpayload4Col1 = Math.Ceiling(pmManipKvllSet / 2)
                                    Else
                                        pmpayload4Col1 = &HE
                                    End If
                                Case &H1C
                                    If pmManipKvllSet <= &H1C Then
                                        pmpayload4Col1 = pmManipKvllSet
                                    Else
                                        pmpayload4Col1 = &H1C
                                    End If
                                Case &H1F
                                    pmpayload4Col1 = pmManipKvllSet
                                Case &H7E, &H7F
                                    pmpayload4Col1 = pmManipKvllSet * 4
                            End Select

                            Interlocked.Exchange(pmX1(pmD1), CByte((pmpayload2 And &H20) \ &H20))
                            Interlocked.Exchange(pmX0(pmD1), pmpayload4Col1)
                            Interlocked.Exchange(pmX2(pmD1), CByte(Interlocked.Read(pmX2(pmD1) And &HFC) Or pmpayload2 \ &H40))

                            pmFB0 = Interlocked.Read(pmX1(pmD1))
                            pmFX0 = Interlocked.Read(pmX0(pmD1))
                            pmFlags0 = Interlocked.Read(pmX2(pmD1))
                        End If

                        If pmD2 > 0 AndAlso BELREBEX.GetGroup(pmD2) > 0 AndAlso BELREBEX.GetGroup(pmD2) <> &H1F Then
                            pmN1 = True
                            Interlocked.Exchange(pmX2(pmD2), CByte(Interlocked.Read(pmX2(pmD2) And &H3) Or pmpayload2 * &H4 Mod 256))
                            Interlocked.Exchange(pmNB(pmD2), CByte(Interlocked.Read(pmNB(pmD2) And &HFC) Or pmpayload2 \ &H40))
                            pmB1 = Interlocked.Read(pmX2(pmD2))
                            pmC1 = Interlocked.Read(pmNB(pmD2))
                        End If

                        If pmD3 > 0 AndAlso BELREBEX.GetGroup(pmD3) > 0 AndAlso BELREBEX.GetGroup(pmD3) <> &H1F Then
                            pmN2 = True
                            Interlocked.Exchange(pmNB(pmD3), CByte(Interlocked.Read(pmNB(pmD3) And &H3) Or pmpayload2 * &H4 Mod 256))
                            Interlocked.Exchange(pmNA(pmD3), CByte(Interlocked.Read(pmNA(pmD3) And &HFC) Or pmpayload2 \ &H40))
                            pmB2 = Interlocked.Read(pmNB(pmD3))
                            pmC2 = Interlocked.Read(pmNA(pmD3))
                        End If

                    End If
                End SyncLock

                If Interlocked.Read(pmtInit) Then
                    If pmN0 Then
                        BELREBEX.SetStatus(pmD1, pmFB0)
                        BELREBEX.SetFlagsB(pmD1, pmFX0)
                        BELREBEX.SetRank(pmD1, pmFlags0)
                    End If
                    If pmN1 Then
                        BELREBEX.SetRank(pmD2, pmB1)
                        BELREBEX.SetWeight(pmD2, pmC1)
                    End If
                    If pmN2 Then
                        BELREBEX.SetWeight(pmD3, pmB2)
                        BELREBEX.SetFlagsA(pmD3, pmC2)
                    End If
                End If

            End If
        End Sub

        Private Sub pmtBankSelHandler(ByRef pmpayload1 As Integer, ByRef pmpayload2 As Byte) Handles BELREBEX.Record

            Dim pmSend(8) As Boolean
            Dim pmValue(8) As Byte
            Dim pmTarget(8) As Byte
            Dim pmI, pmpayload4Col1 As Byte
            Dim pmCoarseKvllSet As Integer

            SyncLock pmtLock
                If Interlocked.Exchange(pmX0(pmpayload1), pmpayload2) <> pmpayload2 AndAlso BELREBEX.GetGroup(pmpayload1) > 0 AndAlso BELREBEX.GetGroup(pmpayload1) <> &H1F Then
                    For pmI = 1 To 8
                        pmTarget(pmI) = pmtMap(pmpayload1, pmI)
                        If pmTarget(pmI) > 0 AndAlso pmTarget(pmI) < &H68 Then
                            pmSend(pmI) = True
                            pmCoarseKvllSet = BELREBEX.GetOrder(pmpayload1)
                            Select Case pmCoarseKvllSet
                                Case &HE
                                    If pmpayload2 <= &HE Then
                                        pmpayload4Col1 = pmpayload2 * 2
                                    Else
                                        pmpayload4Col1 = &H1C
                                    End If
                                Case &H1C
                                    If pmpayload2 <= &H1C Then
                                        pmpayload4Col1 = pmpayload2
                                    Else
                                        pmpayload4Col1 = &H1C
                                    End If
                                Case &H1F
                                    pmpayload4Col1 = pmpayload2
                                Case &H7E, &H7F
                                    pmpayload4Col1 = pmpayload2 \ 4
                            End Select
                            Interlocked.Exchange(pmt2(pmTarget(pmI), pmI), CByte(Interlocked.Read(pmt2(pmTarget(pmI), pmI) And &HE0) Or pmpayload4Col1))
                            pmValue(pmI) = Interlocked.Read(pmt2(pmTarget(pmI), pmI))
                        End If
                    Next
                End If
            End SyncLock

            If Interlocked.Read(pmtInit) Then
                For pmI = 1 To 8
                    If pmSend(pmI) Then
                        SX.WriteCell(pmTarget(pmI), pmI, pmValue(pmI))
                    End If
                Next
            End If
        End Sub

        Private Sub pmtProgramSelHandler(ByRef pmpayload1 As Integer, ByRef pmpayload2 As Byte) Handles BELREBEX.Device

            Dim pmSend(8) As Boolean
            Dim pmValue(8) As Byte
            Dim pmTarget(8) As Byte
            Dim pmI As Byte

            SyncLock pmtLock
                If Interlocked.Exchange(pmX1(pmpayload1), pmpayload2) <> pmpayload2 AndAlso BELREBEX.GetGroup(pmpayload1) > 0 AndAlso BELREBEX.GetGroup(pmpayload1) <> &H1F Then
                    For pmI = 1 To 8
                        pmTarget(pmI) = pmtMap(pmpayload1, pmI)
                        If pmTarget(pmI) > 0 AndAlso pmTarget(pmI) < &H68 Then
                            pmSend(pmI) = True
                            Interlocked.Exchange(pmt2(pmTarget(pmI), pmI), CByte(Interlocked.Read(pmt2(pmTarget(pmI), pmI) And &HDF) Or pmpayload2 * &H20))
                            pmValue(pmI) = Interlocked.Read(pmt2(pmTarget(pmI), pmI))
                        End If
                    Next
                End If
            End SyncLock

            If Interlocked.Read(pmtInit) Then
                For pmI = 1 To 8
                    If pmSend(pmI) Then
                        SX.WriteCell(pmTarget(pmI), pmI, pmValue(pmI))
                    End If
                Next
            End If
        End Sub

        Private Sub pmtScaleBitHandler(ByRef pmpayload1 As Integer, ByRef pmpayload2 As Byte) Handles BELREBEX.Timeout

            Dim pmSend(8) As Boolean
            Dim pmSendNext(8) As Boolean
            Dim pmTarget(8) As Byte
            Dim pmNext(8) As Byte
            Dim pmValue(8) As Byte
            Dim pmValueNext(8) As Byte
            Dim pmI As Byte

            SyncLock pmtLock
                If Interlocked.Exchange(pmX2(pmpayload1), pmpayload2) <> pmpayload2 AndAlso BELREBEX.GetGroup(pmpayload1) > 0 AndAlso BELREBEX.GetGroup(pmpayload1) <> &H1F Then
                    For pmI = 1 To 8
                        pmTarget(pmI) = pmtMap(pmpayload1, pmI)
                        pmNext(pmI) = pmTarget(pmI) + 1
                        If pmTarget(pmI) > 0 AndAlso pmTarget(pmI) < &H68 Then
                            pmSend(pmI) = True
                            Interlocked.Exchange(pmt2(pmTarget(pmI), pmI), CByte(Interlocked.Read(pmt2(pmTarget(pmI), pmI) And &H3F) Or (pmpayload2 And &H3) * &H40))
                            pmValue(pmI) = Interlocked.Read(pmt2(pmTarget(pmI), pmI))
                            If pmNext(pmI) < &H68 AndAlso pmt3(pmNext(pmI), pmI) = pmpayload1 Then
                                pmSendNext(pmI) = True
                                Interlocked.Exchange(pmt2(pmNext(pmI), pmI), CByte(Interlocked.Read(pmt2(pmNext(pmI), pmI) And &HC0) Or (pmpayload2 And &HFC) \ 4))
                                pmValueNext(pmI) = Interlocked.Read(pmt2(pmNext(pmI), pmI))
                            End If
                        End If
                    Next
                End If
            End SyncLock

            If Interlocked.Read(pmtInit) Then
                For pmI = 1 To 8
                    If pmSend(pmI) Then
                        SX.WriteCell(pmTarget(pmI), pmI, pmValue(pmI))
                        If pmSendNext(pmI) Then
                            SX.WriteCell(pmNext(pmI), pmI, pmValueNext(pmI))
                        End If
                    End If
                Next
            End If
        End Sub

        Private Sub pmtWeightHandler(ByRef pmpayload1 As Integer, ByRef pmpayload2 As Byte) Handles BELREBEX.Progress

            Dim pmSend(8) As Boolean
            Dim pmSendNext(8) As Boolean
            Dim pmTarget(8) As Byte
            Dim pmNext(8) As Byte
            Dim pmValue(8) As Byte
            Dim pmValueNext(8) As Byte
            Dim pmI As Byte

            SyncLock pmtLock
                If Interlocked.Exchange(pmNB(pmpayload1), pmpayload2) <> pmpayload2 AndAlso BELREBEX.GetGroup(pmpayload1) > 0 AndAlso BELREBEX.GetGroup(pmpayload1) <> &H1F Then
                    For pmI = 1 To 8
                        pmTarget(pmI) = pmtMap(pmpayload1, pmI) + 1
                        pmNext(pmI) = pmTarget(pmI) + 1
                        If pmTarget(pmI) > 0 AndAlso pmTarget(pmI) < &H68 Then
                            If pmt3(pmTarget(pmI), pmI) = pmpayload1 Then
                                pmSend(pmI) = True
                                Interlocked.Exchange(pmt2(pmTarget(pmI), pmI), CByte(Interlocked.Read(pmt2(pmTarget(pmI), pmI) And &H3F) Or (pmpayload2 And &H3) * &H40))
                                pmValue(pmI) = Interlocked.Read(pmt2(pmTarget(pmI), pmI))
                            End If
                            If pmNext(pmI) < &H68 AndAlso pmt4(pmNext(pmI), pmI) = pmpayload1 Then
                                pmSendNext(pmI) = True
                                Interlocked.Exchange(pmt2(pmNext(pmI), pmI), CByte((pmt2(pmNext(pmI), pmI) And &HC0) Or (pmpayload2 And &HFC) \ 4))
                                pmValueNext(pmI) = Interlocked.Read(pmt2(pmNext(pmI), pmI))
                            End If
                        End If
                    Next
                End If
            End SyncLock

            If Interlocked.Read(pmtInit) Then
                For pmI = 1 To 8
                    If pmSend(pmI) Then
                        SX.WriteCell(pmTarget(pmI), pmI, pmValue(pmI))
                    End If
                    If pmSendNext(pmI) Then
                        SX.WriteCell(pmNext(pmI), pmI, pmValueNext(pmI))
                    End If
                Next
            End If
        End Sub

        Private Sub pmtFlagsAHandler(ByRef pmpayload1 As Integer, ByRef pmpayload2 As Byte) Handles BELREBEX.Complete

            Dim pmSend(8) As Boolean
            Dim pmValue(8) As Byte
            Dim pmTarget(8) As Byte
            Dim pmI As Byte

            SyncLock pmtLock
                If Interlocked.Exchange(pmNA(pmpayload1), pmpayload2) <> pmpayload2 AndAlso BELREBEX.GetGroup(pmpayload1) > 0 AndAlso BELREBEX.GetGroup(pmpayload1) <> &H1F Then
                    For pmI = 1 To 8
                        pmTarget(pmI) = pmtMap(pmpayload1, pmI) + 2
                        If pmTarget(pmI) > 0 AndAlso pmTarget(pmI) < &H68 AndAlso pmt4(pmTarget(pmI), pmI) = pmpayload1 Then
                            pmSend(pmI) = True
                            Interlocked.Exchange(pmt2(pmTarget(pmI), pmI), CByte(Interlocked.Read(pmt2(pmTarget(pmI), pmI) And &H3F) Or (pmpayload2 And &H3) * &H40))
                            pmValue(pmI) = Interlocked.Read(pmt2(pmTarget(pmI), pmI))
                        End If
                    Next
                End If
            End SyncLock

            If Interlocked.Read(pmtInit) Then
                For pmI = 1 To 8
                    If pmSend(pmI) Then
                        SX.WriteCell(pmTarget(pmI), pmI, pmValue(pmI))
                    End If
                Next
            End If
        End Sub

        Private Sub pmtRunningChanged(ByRef pmRunning As Boolean) Handles BELREBEX.Count
            If pmRunning Then
                MarkDirty()
            Else
                ClearDirty()
            End If
        End Sub

#End Region

    End Class

    Friend NotInheritable Class StateTableUpdater

        Private WithEvents BELREBEX As DeviceProtocol.BelrebexDevice
        Private WithEvents SX As DeviceProtocol.SxDevice

        Private pmt1 As Byte()
        Private pmt2 As Byte()
        Private pmt3 As Byte()
        Private pmt4 As Byte()
        Private pmt5 As Byte()
        Private pmtK As Object
        Private pmtInit As Boolean

        Sub New()
            BELREBEX = Startup.GetSession()
            SX = New DeviceProtocol.SxDevice
            pmt1 = New Byte(&H7F) {}
            pmt2 = New Byte(&H270F) {}
            pmt3 = New Byte(&H270F) {}
            pmt4 = New Byte(&H270F) {}
            pmt5 = New Byte(&H270F) {}
            pmtK = New Object
        End Sub

#Region "INI"

        Public Sub RebuildStateTable() Handles BELREBEX.Refreshed
            ClearDirty()
            ReDim pmt1(&H7F)
            ReDim pmt2(&H270F)
            ReDim pmt3(&H270F)
            ReDim pmt4(&H270F)
            ReDim pmt5(&H270F)

            Dim I As Byte
            Dim pmv As Byte

            For I = 1 To &H67
                pmv = CByte(BELREBEX.GetFlagsB(I))
                pmtBankSelHandler(I, pmv)
                BELREBEX.SetFlagsB(I, pmv)
                pmv = CByte(BELREBEX.GetStatus(I))
                pmtProgramSelHandler(I, pmv)
                BELREBEX.SetStatus(I, pmv)
                pmv = CByte(BELREBEX.GetRank(I))
                pmtScaleBitHandler(I, pmv)
                BELREBEX.SetRank(I, pmv)
            Next

            If BELREBEX.GetIsRunning() Then MarkDirty()
        End Sub

        Public Sub MarkDirty()
            Interlocked.Exchange(pmtInit, True)
        End Sub

        Public Sub ClearDirty()
            Interlocked.Exchange(pmtInit, False)
        End Sub

#End Region

#Region "Handlers"

        Private Sub pmaHandler(ByVal pmNX As Byte, ByVal pmNY As Byte, ByVal pmNZ As Byte) Handles SX.CellWritten

            Dim pmNotify As Boolean = False
            Dim pmFlags, pmFB, pmFX, FX As Byte
            Dim pmManip As Byte

            If pmNZ = &H9 Then

                Dim pmb1 As Integer

                SyncLock pmtK
                    If Interlocked.Exchange(pmt1(pmNX), pmNY) <> pmNY AndAlso pmNX > 0 AndAlso pmNX < &H68 AndAlso BELREBEX.GetGroup(pmNX) > 0 AndAlso BELREBEX.GetGroup(pmNX) <> &H1F Then

                        pmNotify = True
                        pmManip = pmNY And &H1F
                        pmb1 = BELREBEX.GetOrder(pmNX)

                        Select Case pmb1
                            Case &HE
                                If pmManip <= &H1C Then
                                    FX = Math.Ceiling(pmManip / 2)
                                Else
                                    FX = &HE
                                End If
                            Case &H1C
                                If pmManip <= &H1C Then
                                    FX = pmManip
                                Else
                                    FX = &H1C
                                End If
                            Case &H1F
                                FX = pmManip
                            Case &H7E, &H7F
                                FX = pmManip * &H4
                        End Select

                        Interlocked.Exchange(pmt3(pmNX), CByte((pmNY And &H20) \ &H20))
                        Interlocked.Exchange(pmt2(pmNX), FX)
                        Interlocked.Exchange(pmt4(pmNX), CByte(Interlocked.Read(pmt4(pmNX) And &HFC) Or pmNY \ &H40))

                        pmFB = Interlocked.Read(pmt3(pmNX))
                        pmFX = Interlocked.Read(pmt2(pmNX))
                        pmFlags = Interlocked.Read(pmt4(pmNX))

                    End If
                End SyncLock

                If pmNotify And Interlocked.Read(pmtInit) Then
                    BELREBEX.SetStatus(pmNX, pmFB)
                    BELREBEX.SetFlagsB(pmNX, pmFX)
                    BELREBEX.SetRank(pmNX, pmFlags)
                End If
            End If
        End Sub

        Private Sub pmtBankSelHandler(ByRef pmNX As Integer, ByRef pmNY As Byte) Handles BELREBEX.Record

            Dim pmNotify As Boolean = False
            Dim pmValue, pmpayload4Col1 As Byte
            Dim pmb1 As Integer

            SyncLock pmtK
                If Interlocked.Exchange(pmt2(pmNX), pmNY) <> pmNY AndAlso BELREBEX.GetGroup(pmNX) > 0 AndAlso BELREBEX.GetGroup(pmNX) <> &H1F AndAlso pmNX > 0 AndAlso pmNX < &H68 Then

                    pmNotify = True
                    pmb1 = BELREBEX.GetOrder(pmNX)

                    Select Case pmb1
                        Case &HE
                            If pmNY <= &HE Then
                                pmpayload4Col1 = pmNY * 2
                            Else
                                pmpayload4Col1 = &H1C
                            End If
                        Case &H1C
                            If pmNY <= &H1C Then
                                pmpayload4Col1 = pmNY
                            Else
                                pmpayload4Col1 = &H1C
                            End If
                        Case &H1F
                            pmpayload4Col1 = pmNY
                        Case &H7E, &H7F
                            pmpayload4Col1 = pmNY \ 4
                    End Select

                    Interlocked.Exchange(pmt1(pmNX), CByte(Interlocked.Read(pmt1(pmNX) And &HE0) Or pmpayload4Col1))
                    pmValue = Interlocked.Read(pmt1(pmNX))

                End If
            End SyncLock

            If pmNotify And Interlocked.Read(pmtInit) Then
                SX.WriteCell(pmNX, 9, pmValue)
            End If
        End Sub

        Private Sub pmtProgramSelHandler(ByRef pmNX As Integer, ByRef pmNY As Byte) Handles BELREBEX.Device

            Dim pmNotify As Boolean = False
            Dim pmValue As Byte

            SyncLock pmtK
                If Interlocked.Exchange(pmt3(pmNX), pmNY) <> pmNY AndAlso BELREBEX.GetGroup(pmNX) > 0 AndAlso BELREBEX.GetGroup(pmNX) <> &H1F AndAlso pmNX > 0 AndAlso pmNX < &H68 Then
                    pmNotify = True
                    Interlocked.Exchange(pmt1(pmNX), CByte(Interlocked.Read(pmt1(pmNX) And &HDF) Or pmNY * &H20))
                    pmValue = Interlocked.Read(pmt1(pmNX))
                End If
            End SyncLock

            If pmNotify And Interlocked.Read(pmtInit) Then
                SX.WriteCell(pmNX, 9, pmValue)
            End If
        End Sub

        Private Sub pmtScaleBitHandler(ByRef pmNX As Integer, ByRef pmNY As Byte) Handles BELREBEX.Timeout

            Dim pmNotify As Boolean = False
            Dim pmValue As Byte

            SyncLock pmtK
                If Interlocked.Exchange(pmt4(pmNX), pmNY) <> pmNY AndAlso BELREBEX.GetGroup(pmNX) > 0 AndAlso BELREBEX.GetGroup(pmNX) <> &H1F AndAlso pmNX > 0 AndAlso pmNX < &H68 Then
                    pmNotify = True
                    Interlocked.Exchange(pmt1(pmNX), CByte(Interlocked.Read(pmt1(pmNX) And &H3F) Or (pmNY And &H3) * &H40))
                    pmValue = Interlocked.Read(pmt1(pmNX))
                End If
            End SyncLock

            If pmNotify And Interlocked.Read(pmtInit) Then
                SX.WriteCell(pmNX, 9, pmValue)
            End If
        End Sub

        Private Sub pmtRunningChanged(ByRef pmRunning As Boolean) Handles BELREBEX.Count
            If pmRunning Then
                MarkDirty()
            Else
                ClearDirty()
            End If
        End Sub

#End Region

    End Class

End Module
