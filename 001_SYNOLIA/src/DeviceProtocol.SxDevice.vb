Imports System.Threading

Partial Friend Module DeviceProtocol

    ''' <summary>
    ''' _cellValues is Shared, so every instance reads and writes the same 128 x 17 table. Addresses
    ''' run 0..127 and indexes 0..16.
    ''' </summary>
    Friend NotInheritable Class SxDevice

        Public Shared Event CellChanged As CellChangedHandler
        Public Shared Event CellWritten As SxEventHandler
        Public Shared Event ResetStarting As ResetStartingHandler
        Public Shared Event ResetFinished As ResetFinishedHandler
        Private Shared _cellValues(0 To 127, 0 To 16) As Integer

        Public Function ReadCell(ByVal DB4StoreAdr As Byte, ByVal DB4StoreIndex As Byte) As Byte

            Return Interlocked.Read(_cellValues(DB4StoreAdr, DB4StoreIndex))

        End Function

        Public Sub WriteCell(ByVal DB4StoreAdr As Byte, ByVal DB4StoreIndex As Byte, ByVal DB4Stored As Byte)

            ' Events fire only when the stored value changes. Rewriting the same value is silent.
            If Interlocked.Exchange(_cellValues(DB4StoreAdr, DB4StoreIndex), DB4Stored) <> DB4Stored Then

                ' Address 127 also switches the logger on or off: 0 turns it off, and any other
                ' value turns it on.
                If DB4StoreAdr = 127 Then
                    Select Case DB4Stored
                        Case 0 : Logger.SetEnabledFlag(False)
                        Case Else : Logger.SetEnabledFlag(True)
                    End Select
                End If

                ' CellWritten runs synchronously on the writer's thread. CellChanged is queued
                ' through DataSession with the payload {address, value, index}.
                RaiseEvent CellWritten(DB4StoreAdr, DB4Stored, DB4StoreIndex)

                Dim Mi(2) As Byte

                Mi(0) = DB4StoreAdr
                Mi(1) = DB4Stored
                Mi(2) = DB4StoreIndex

                Startup.DataSession.cxt(AddressOf RaiseCellChanged, Mi)
            End If

        End Sub

        Public Function PeekCell(ByVal DB4StoreAdr As Byte, ByVal DB4StoreIndex As Byte) As Byte

            Return Interlocked.Read(_cellValues(DB4StoreAdr, DB4StoreIndex))

        End Function

        Public Sub WriteCellReversed(ByVal DB4StoreAdr As Byte, ByVal DB4StoreIndex As Byte, ByVal DB4Stored As Byte)
            ' The second and third arguments are passed to WriteCell in swapped order.
            WriteCell(DB4StoreAdr, DB4Stored, DB4StoreIndex)
        End Sub

        Public Function IsZero(ByVal DB4StoreAdr As Byte) As Boolean
            IsZero = If(DB4StoreAdr = 0, True, False)
        End Function

        Private Sub RaiseCellChanged(ByVal a As Byte())
            RaiseEvent CellChanged(a(0), a(1), a(2))
        End Sub

        Public Sub QueueReset()
            Startup.DataSession.cxt(AddressOf RaiseReset, New Object)
        End Sub

        Public Sub RaiseReset()
            ' ResetStarting is raised on the caller's thread. ResetFinished is queued afterwards.
            RaiseEvent ResetStarting()
            Startup.DataSession.cxt(AddressOf RaiseResetFinished, New Object)
        End Sub

        Private Sub RaiseResetFinished(ByVal a As Object)
            RaiseEvent ResetFinished()
        End Sub

        Public Delegate Sub ResetFinishedHandler()
        Public Delegate Sub SxEventHandler(ByVal DB4StoreAdr As Byte, ByVal DB4Stored As Byte, ByVal DB4StoreIndex As Byte)
        Public Delegate Sub CellChangedHandler(ByVal DB4StoreAdr As Byte, ByVal DB4Stored As Byte, ByVal DB4StoreIndex As Byte)
        Public Delegate Sub ResetStartingHandler()

    End Class

End Module
