Partial Module Activation

    ''' <summary>
    ''' The version byte that TryValidate hands back for the key read at start.
    ''' </summary>
    Friend KeyVersion As Byte

    ''' <summary>
    ''' The licence kinds. TryValidate sets None, Full (128) or the kind bits 8, 16, 32, 64, 192 of
    ''' the key.
    ''' </summary>
    Friend Enum LicenseKind As Byte
        None = 0
        Demo = 1
        XMP_SINGLE = 2
        XMP_RA = 3
        ClassicHW = 8
        ClassicHWDongle = 16
        ClassicSWDongle = 32
        ClassicHWDongle_Plus_SW = 64
        Full = 128
        Basic = 192
    End Enum

End Module

''' <summary>
''' The result of KeyInstaller.TryInstall.
''' </summary>
Friend Enum InstallResult
    Failed = 0
    Success = 1
End Enum
