Namespace SYNOLIA
Partial Public Class LocoDataForm
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "VAR"
    'Required by the Windows Form Designer

    Private RecordId As Integer = 0

    Private CurrentCapability As DeviceProtocol.ProgCap = DeviceProtocol.ProgCap.NONE

    Private _dataSource As DeviceProtocol.BelrebexDevice = Startup.GetSession()
    Private SignatureSource As String = StringResources.LookupString(1433185049)
    Private SignatureFileName As String = String.Empty

#End Region

#Region "CONSTR"
    Public Sub New()
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Only this constructor enables dropping onto the picture box. The empty form leaves RecordId
    ''' at 0.
    ''' </summary>
    Public Sub New(LN As Integer)
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        GetDropPictureBox().AllowDrop = True
        RecordId = LN
    End Sub
#End Region

#Region "SHADOW"
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            'add shadow under window
            Dim cp As CreateParams = MyBase.CreateParams

            Dim OSFullVersion As Version = System.Environment.OSVersion.Version
            ' Only Windows major versions above 5 get the shadow; older systems keep the class
            ' style unchanged.
            Select Case OSFullVersion.Major
                Case Is > 5
                    ' &H20000 is the Win32 CS_DROPSHADOW class style. It is added only when the
                    ' system drop-shadow setting is on.
                    If OSFeature.IsPresent(SystemParameter.DropShadow) Then cp.ClassStyle = cp.ClassStyle Or &H20000
            End Select

            Return cp
        End Get
    End Property
#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
