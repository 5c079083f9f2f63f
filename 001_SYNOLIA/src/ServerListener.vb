Imports System.Net.Sockets
Imports System.Threading

Partial Friend Module DeviceProtocol

    Partial Friend NotInheritable Class ServerListener

        Private _settings As DecoderDataSetModule.SettingsStore
        Private WithEvents Core As BelrebexDevice
        Private _isRunning As Boolean
        Private _port As Integer
        Private _clients As ArrayList
        Private _accepting As Boolean
        Private _acceptThread As Thread
        Private _cleanupThread As Thread
        Private _listener As TcpListener

        Public Sub New()
            _settings = New DecoderDataSetModule.SettingsStore
            Core = Startup.GetSession()
            ' The port comes from settings with a string default. A non-numeric value makes CInt
            ' throw here.
            _port = CInt(_settings.GetSettingValue(StringResources.LookupString(1433209551), StringResources.LookupString(1433253641)))
            _accepting = True
        End Sub

        Public Function StartServer() As Boolean

            ' The server starts only while the core session is running. A second call while
            ' already running returns True without starting new threads.
            If Core.GetIsRunning() Then

                If IsRunning() Then
                    Return True
                End If

                ' Each start begins with an empty client list.
                _clients = New ArrayList
                _accepting = True
                _acceptThread = New Thread(AddressOf CleanupClients)

                _cleanupThread = New Thread(AddressOf Listen)

                _acceptThread.Start()
                _cleanupThread.Start()
                Return True
            Else

                Return False

            End If

        End Function

    End Class

End Module
