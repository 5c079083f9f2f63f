Partial Friend NotInheritable Class SwitchBoardControl

    ''' <summary>The bus monitor of this page; the main window keeps its settings.</summary>
    Friend Function GetSubPanel() As DeviceTestPanel
        Return BusMonitor1
    End Function
    Friend Function InnerIndicator() As DeviceTestPanel
        Return BusMonitor1
    End Function

End Class
