' Declares a set of programming-capability bits, plus delegate and structure types nested in the
' device class. The file holds declarations only and runs no code. Option Strict Off lets code in
' this file use implicit narrowing conversions and late binding.
Option Strict Off
Option Explicit On

Imports System.Threading

Partial Friend Module DeviceProtocol

#Region "GLOBAL VARIABLES"
    ''' <summary>
    ''' Each named capability is a distinct power of two from 2 to 512, so several can be combined
    ''' with Or and tested with And. The bit for 1 is unused, and NONE (0) means no bit is set. For
    ''' example, DCC_CV Or DCC_CV_POM gives 16 + 64 = 80.
    ''' </summary>
    Friend Enum ProgCap As UInteger
        NONE = 0
        SX1_STANDARD = 2
        SX1_ENHANCED = 4
        SX2_PARAM = 8
        DCC_CV = 16
        SX2_PARAM_POM = 32
        DCC_CV_POM = 64
        DCC_RCN213 = 128
        CVtrib = 256
        AVR_CV = 512
        ' The POM modes under the names the screens use.
        SX_POM = SX2_PARAM_POM
        DCC_POM = DCC_CV_POM
    End Enum

#End Region

#Region "STRUCTURES"
    Partial Friend NotInheritable Class BelrebexDevice

        ''' <summary>
        ''' Parameters are passed ByRef, so a handler can overwrite the caller's variables. For
        ''' example, a handler that sets p1 = 0 changes the argument the invoker passed. Delegate
        ''' types with the same signature are still distinct types, so an instance of one cannot be
        ''' assigned to a variable of another.
        ''' </summary>
        Public Delegate Sub ConnectHandler(ByRef p0 As Integer, ByRef p1 As Integer)
        Public Delegate Sub BalanceSetter(ByRef p0 As Integer, ByRef p1 As Integer)
        ''' <summary>
        ''' Both arrays are ByRef, so the handler can replace either array reference itself, not
        ''' only change its elements. p0 is a two-dimensional array.
        ''' </summary>
        Public Delegate Sub LayoutAHandler(ByRef p0 As Integer(,), ByRef p1 As Byte())
        Public Delegate Sub ItemHandler()
        Public Delegate Sub AlarmHandler(ByRef p0 As Boolean)

        Public Delegate Sub NameChangedHandler(ByRef p0 As String)
        Public Delegate Sub CompletedCallback()
        Public Delegate Sub ErrorHandler(ByRef p0 As Integer, ByRef p1 As Integer)

        Public Delegate Sub StartCallback()
        Public Delegate Sub PageHandler()
        Public Delegate Sub ClearedHandler()

        ''' <summary>
        ''' Dim fields in a Structure are Public, and instances are copied on assignment. Setting a
        ''' flag on a copy therefore leaves the original unchanged. In a new instance every flag is
        ''' False and Value is 0.
        ''' </summary>
        Public Structure ProgrammingFlags

            Dim Value As Integer
            Dim IsReadable As Boolean
            Dim IsWritable As Boolean
            Dim IsPagedMode As Boolean
            Dim IsDirectMode As Boolean
            Dim IsAddressMode As Boolean
            Dim IsRegisterMode As Boolean
            Dim IsPomMode As Boolean
            Dim IsCvVerified As Boolean
            Dim IsBusy As Boolean
            Dim IsAcknowledged As Boolean
            Dim IsCancelled As Boolean

        End Structure

        Public Structure ChannelUpdate

            Dim Address As Integer
            Dim Value As Integer
            Dim Status As Integer
            Dim Message As String
            Dim IsSuccess As Boolean

        End Structure

        Public Delegate Sub AddressChangedCallback(ByRef p0 As Integer, ByRef p1 As Integer)

        Public Delegate Sub EnabledChangedCallback(ByRef p0 As Boolean)
        Public Delegate Sub IntValueCallback(ByRef p0 As Integer)
        Public Delegate Sub DataHandler(ByRef p0 As Integer, ByRef p1 As Integer)
        Public Delegate Sub BlockHandler(ByRef p0 As Integer(,), ByRef p1 As Byte())

        Friend Structure DecoderSettings

            Dim Cv As Integer
            Dim Index As Integer
            Dim Count As Integer
            Dim Retries As Integer
            Dim Timeout As Integer
            Dim StartValue As Integer
            Dim EndValue As Integer
            ''' <summary>
            ''' The brackets are needed because Step is a Visual Basic keyword. The field is still
            ''' accessed as .Step.
            ''' </summary>
            Dim [Step] As Integer
            Dim Mode As Integer
            ''' <summary>
            ''' Label starts as Nothing, while the Integer fields start at 0.
            ''' </summary>
            Dim Label As String
            Dim Offset As Integer
            Dim Length As Integer

        End Structure

        Public Delegate Sub ChannelOpenedHandler(ByRef p0 As Integer)
        Public Delegate Sub FlagsBSetter(ByRef p0 As Integer, ByRef p1 As Integer)
        Public Delegate Sub PairNotifier(ByRef p0 As Integer, ByRef p1 As Integer)
        Public Delegate Sub BalanceNotifier(ByRef p0 As Integer, ByRef p1 As Integer)
        Public Delegate Sub ChannelState()
        Public Delegate Sub ExchangeCallback(ByRef p0 As Integer, ByRef p1 As Integer)
        Public Delegate Sub AbortCallback()
        Public Delegate Sub ErrorHandler2(ByRef p0 As Integer, ByRef p1 As Integer)
        Public Delegate Sub EventHandlerJe()
        Public Delegate Sub LabelCallback(ByRef p0 As Integer, ByRef p1 As String)
        Public Delegate Sub AbortedNotifier()
        Public Delegate Sub CompleteHandler(ByRef p0 As Integer, ByRef p1 As Integer)

        Public Delegate Sub SessionState(ByRef p0 As Integer, ByRef p1 As Integer)
        Public Delegate Sub LoadedChangedHandler(ByRef p0 As Boolean)

        Public Structure ConfigurationFlags

            Dim Address As Integer
            ''' <summary>
            ''' Type is a Byte, so it only holds values from 0 to 255.
            ''' </summary>
            Dim Type As Byte
            Dim IsLongAddress As Boolean
            Dim IsReadOnly As Boolean
            Dim IsPaged As Boolean
            Dim IsSigned As Boolean
            Dim IsEnabled As Boolean
            Dim IsInverted As Boolean
            Dim IsHidden As Boolean
            Dim IsCached As Boolean
            Dim IsLocked As Boolean
            Dim IsDefault As Boolean

        End Structure

        Friend Structure IntPair

            Dim First As Integer
            Dim Second As Integer

        End Structure

        ''' <summary>
        ''' The Boolean is ByRef, so the handler can change the value passed back to the invoker.
        ''' </summary>
        Public Delegate Sub LockCallback(ByRef p0 As Boolean)

    End Class

#End Region
End Module
