' Stand-in for SlimDX (SlimDX.DirectInput), which no package registry serves here.
' Written from the project's callers (JoystickBridge.vb). There is no DirectInput: the device list is empty unless
' a test adds a simulated joystick through SimulatedDevices.
Imports System.Collections.ObjectModel

Namespace SlimDX.DirectInput

    Public Enum DeviceClass
        All = 0
        Device = 1
        Pointer = 2
        Keyboard = 3
        GameController = 4
    End Enum

    <Flags()>
    Public Enum DeviceEnumerationFlags
        AllDevices = 0
        AttachedOnly = 1
        ForceFeedback = 256
        IncludeAliases = 65536
        IncludePhantoms = 131072
        IncludeHidden = 262144
    End Enum

    Public Enum DeviceType
        Other = 0
        Device = 17
        Mouse = 18
        Keyboard = 19
        Joystick = 20
        Gamepad = 21
    End Enum

    <Flags()>
    Public Enum CooperativeLevel
        None = 0
        Exclusive = 1
        Nonexclusive = 2
        Foreground = 4
        Background = 8
        NoWinKey = 16
    End Enum

    <Flags()>
    Public Enum ObjectDeviceType
        All = 0
        RelativeAxis = 1
        AbsoluteAxis = 2
        Axis = 3
        PushButton = 4
        ToggleButton = 8
        Button = 12
        PointOfViewController = 16
    End Enum

    ''' <summary>Raised where the library would report a DirectInput failure (unknown or detached device).</summary>
    Public Class DirectInputException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>One enumerated device.</summary>
    Public Class DeviceInstance
        Public Property InstanceGuid As Guid
        Public Property ProductGuid As Guid
        Public Property InstanceName As String
        Public Property ProductName As String
        Public Property Type As DeviceType
    End Class

    ''' <summary>One object (axis, button, point-of-view hat) of a device.</summary>
    Public Class DeviceObjectInstance
        Public Property ObjectType As ObjectDeviceType
        Public Property Name As String
        Public Property Offset As Integer
    End Class

    ''' <summary>Properties of one device object; only the range is kept.</summary>
    Public Class ObjectProperties
        Public Property LowerRange As Integer
        Public Property UpperRange As Integer

        Public Sub SetRange(lowerRange As Integer, upperRange As Integer)
            Me.LowerRange = lowerRange
            Me.UpperRange = upperRange
        End Sub
    End Class

    ''' <summary>What a device has.</summary>
    Public Class Capabilities
        Public Property ButtonCount As Integer
        Public Property AxesCount As Integer
        Public Property PovCount As Integer
    End Class

    ''' <summary>A snapshot of a joystick: six axes, point-of-view hats (-1 = centred) and 128 buttons.</summary>
    Public Class JoystickState
        Private ReadOnly _buttons(127) As Boolean
        Private ReadOnly _povs() As Integer = {-1, -1, -1, -1}

        Public Property X As Integer
        Public Property Y As Integer
        Public Property Z As Integer
        Public Property RotationX As Integer
        Public Property RotationY As Integer
        Public Property RotationZ As Integer

        Public Function GetButtons() As Boolean()
            Return _buttons
        End Function

        Public Function GetPointOfViewControllers() As Integer()
            Return _povs
        End Function

        Friend Function Copy() As JoystickState
            Dim c As New JoystickState With {.X = X, .Y = Y, .Z = Z, .RotationX = RotationX, .RotationY = RotationY, .RotationZ = RotationZ}
            Array.Copy(_buttons, c._buttons, _buttons.Length)
            Array.Copy(_povs, c._povs, _povs.Length)
            Return c
        End Function
    End Class

    ''' <summary>The DirectInput entry point: enumerates the (simulated) devices.</summary>
    Public Class DirectInput
        Implements IDisposable

        Public Function GetDevices(deviceClass As DeviceClass, enumerationFlags As DeviceEnumerationFlags) As IList(Of DeviceInstance)
            Dim result As New List(Of DeviceInstance)
            For Each d As SimulatedJoystick In SimulatedDevices.Snapshot()
                If (enumerationFlags And DeviceEnumerationFlags.AttachedOnly) <> 0 AndAlso Not d.Attached Then Continue For
                If deviceClass <> DeviceClass.All AndAlso deviceClass <> DeviceClass.GameController Then Continue For
                result.Add(New DeviceInstance With {
                    .InstanceGuid = d.InstanceGuid, .ProductGuid = d.InstanceGuid,
                    .InstanceName = d.Name, .ProductName = d.Name, .Type = DeviceType.Joystick})
            Next
            Return result
        End Function

        Public Function IsDeviceAttached(device As Guid) As Boolean
            Dim d As SimulatedJoystick = SimulatedDevices.Find(device)
            Return d IsNot Nothing AndAlso d.Attached
        End Function

        ''' <summary>There is no system control panel here; does nothing.</summary>
        Public Sub RunControlPanel()
        End Sub

        Public Sub RunControlPanel(owner As Control)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>A joystick opened by instance GUID; reads the state of the matching simulated device.</summary>
    Public Class Joystick
        Implements IDisposable

        Private ReadOnly _device As SimulatedJoystick
        Private _acquired As Boolean
        Private _disposed As Boolean
        Private ReadOnly _properties As New Dictionary(Of Integer, ObjectProperties)

        Public Sub New(directInput As DirectInput, instanceGuid As Guid)
            If directInput Is Nothing Then Throw New ArgumentNullException(NameOf(directInput))
            _device = SimulatedDevices.Find(instanceGuid)
            If _device Is Nothing Then Throw New DirectInputException("Device not registered: " & instanceGuid.ToString())
        End Sub

        Public ReadOnly Property Capabilities As Capabilities
            Get
                Return New Capabilities With {.ButtonCount = _device.ButtonCount, .AxesCount = _device.AxisCount, .PovCount = _device.PovCount}
            End Get
        End Property

        Public ReadOnly Property IsAcquired As Boolean
            Get
                Return _acquired
            End Get
        End Property

        Public Sub SetCooperativeLevel(window As Control, level As CooperativeLevel)
        End Sub

        Public Sub SetCooperativeLevel(windowHandle As IntPtr, level As CooperativeLevel)
        End Sub

        Public Function GetObjects() As IList(Of DeviceObjectInstance)
            Dim list As New List(Of DeviceObjectInstance)
            For i As Integer = 0 To _device.AxisCount - 1
                list.Add(New DeviceObjectInstance With {.ObjectType = ObjectDeviceType.AbsoluteAxis, .Name = "Axis " & i, .Offset = i})
            Next
            For i As Integer = 0 To _device.PovCount - 1
                list.Add(New DeviceObjectInstance With {.ObjectType = ObjectDeviceType.PointOfViewController, .Name = "POV " & i, .Offset = i})
            Next
            For i As Integer = 0 To _device.ButtonCount - 1
                list.Add(New DeviceObjectInstance With {.ObjectType = ObjectDeviceType.PushButton, .Name = "Button " & i, .Offset = i})
            Next
            Return list
        End Function

        Public Function GetObjectPropertiesById(objectId As Integer) As ObjectProperties
            Dim p As ObjectProperties = Nothing
            If Not _properties.TryGetValue(objectId, p) Then
                p = New ObjectProperties()
                _properties(objectId) = p
            End If
            Return p
        End Function

        Public Sub Acquire()
            CheckAttached()
            _acquired = True
        End Sub

        Public Sub Unacquire()
            _acquired = False
        End Sub

        Public Sub Poll()
            CheckAttached()
        End Sub

        Public Function GetCurrentState() As JoystickState
            CheckAttached()
            SyncLock _device.State
                Return _device.State.Copy()
            End SyncLock
        End Function

        Public Sub RunControlPanel()
        End Sub

        Public Sub RunControlPanel(owner As Control)
        End Sub

        Private Sub CheckAttached()
            If _disposed Then Throw New ObjectDisposedException(NameOf(Joystick))
            If Not _device.Attached Then Throw New DirectInputException("Device not attached.")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _acquired = False
            _disposed = True
        End Sub
    End Class

    ''' <summary>A simulated joystick that a test registers with SimulatedDevices; its State is what polling reads.</summary>
    Public Class SimulatedJoystick
        Public ReadOnly Property InstanceGuid As Guid
        Public ReadOnly Property Name As String
        Public ReadOnly Property ButtonCount As Integer
        Public ReadOnly Property AxisCount As Integer
        Public ReadOnly Property PovCount As Integer
        Public ReadOnly Property State As New JoystickState()
        ''' <summary>False makes the device read as unplugged (polling then fails).</summary>
        Public Property Attached As Boolean = True

        Public Sub New(instanceGuid As Guid, name As String, buttonCount As Integer, axisCount As Integer, povCount As Integer)
            Me.InstanceGuid = instanceGuid
            Me.Name = name
            Me.ButtonCount = Math.Max(0, Math.Min(128, buttonCount))
            Me.AxisCount = Math.Max(0, Math.Min(6, axisCount))
            Me.PovCount = Math.Max(0, Math.Min(4, povCount))
        End Sub

        Public Sub SetButton(index As Integer, pressed As Boolean)
            SyncLock State
                State.GetButtons()(index) = pressed
            End SyncLock
        End Sub

        ''' <summary>Axis 0..5 = X, Y, Z, RotationX, RotationY, RotationZ.</summary>
        Public Sub SetAxis(index As Integer, value As Integer)
            SyncLock State
                Select Case index
                    Case 0 : State.X = value
                    Case 1 : State.Y = value
                    Case 2 : State.Z = value
                    Case 3 : State.RotationX = value
                    Case 4 : State.RotationY = value
                    Case 5 : State.RotationZ = value
                    Case Else : Throw New ArgumentOutOfRangeException(NameOf(index))
                End Select
            End SyncLock
        End Sub

        ''' <summary>Direction in hundredths of a degree, -1 for centred.</summary>
        Public Sub SetPov(index As Integer, direction As Integer)
            SyncLock State
                State.GetPointOfViewControllers()(index) = direction
            End SyncLock
        End Sub
    End Class

    ''' <summary>Test hook: the simulated devices that DirectInput enumerates. Empty by default.</summary>
    Public NotInheritable Class SimulatedDevices
        Private Shared ReadOnly _devices As New List(Of SimulatedJoystick)

        Private Sub New()
        End Sub

        Public Shared Function Add(name As String, buttonCount As Integer, axisCount As Integer, Optional povCount As Integer = 1) As SimulatedJoystick
            Dim d As New SimulatedJoystick(Guid.NewGuid(), name, buttonCount, axisCount, povCount)
            SyncLock _devices
                _devices.Add(d)
            End SyncLock
            Return d
        End Function

        Public Shared Sub Remove(device As SimulatedJoystick)
            SyncLock _devices
                _devices.Remove(device)
            End SyncLock
        End Sub

        Public Shared Sub Clear()
            SyncLock _devices
                _devices.Clear()
            End SyncLock
        End Sub

        Public Shared ReadOnly Property Devices As ReadOnlyCollection(Of SimulatedJoystick)
            Get
                Return New ReadOnlyCollection(Of SimulatedJoystick)(Snapshot())
            End Get
        End Property

        Friend Shared Function Snapshot() As List(Of SimulatedJoystick)
            SyncLock _devices
                Return New List(Of SimulatedJoystick)(_devices)
            End SyncLock
        End Function

        Friend Shared Function Find(instanceGuid As Guid) As SimulatedJoystick
            SyncLock _devices
                For Each d As SimulatedJoystick In _devices
                    If d.InstanceGuid = instanceGuid Then Return d
                Next
            End SyncLock
            Return Nothing
        End Function
    End Class

End Namespace
