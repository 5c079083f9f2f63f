' The handlers of BitFlagEditor.3/.4/.5.vb carry no Handles clause and the designer adds none: they are attached here,
' to the controls of BitFlagEditor.Designer.vb, once InitializeComponent has run.
Partial Public NotInheritable Class BitFlagEditor

    Private Sub WireHandlers()
        BELREBEX = BelrebexDevice

        AddHandler PageTree.AfterSelect, AddressOf OnTreeAfterSelect
        AddHandler SecondRadio.CheckedChanged, AddressOf OnResetClick
        AddHandler ShowManualButton.Click, AddressOf OpenLinkClick

        AddHandler ApplyButton.Click, AddressOf OnReadButtonClick
        AddHandler ResetButton.Click, AddressOf OnRefreshClicked
        AddHandler RunButton.Click, AddressOf OnWriteButtonClick
        AddHandler CancelButton.Click, AddressOf OnDiscardClick

        AddHandler ReadOnlyCheck.CheckedChanged, AddressOf OnBit0CheckedChanged
        AddHandler ExactCheck.CheckedChanged, AddressOf OnBit1CheckedChanged
        AddHandler CaseCheck.CheckedChanged, AddressOf OnBit2CheckedChanged
        AddHandler SearchCheck.CheckedChanged, AddressOf OnBit3CheckedChanged
        AddHandler WrapCheck.CheckedChanged, AddressOf OnBit4CheckedChanged
        AddHandler FilterCheck.CheckedChanged, AddressOf OnBit5CheckedChanged
        AddHandler VisibleCheck.CheckedChanged, AddressOf OnBit6CheckedChanged
        AddHandler EnableCheck.CheckedChanged, AddressOf OnBit7CheckedChanged

        AddHandler RadioButton1.CheckedChanged, AddressOf OnPreset0Checked
        AddHandler RadioButton2.CheckedChanged, AddressOf OnPreset1Checked
        AddHandler RadioButton3.CheckedChanged, AddressOf OnPreset2Checked
        AddHandler RadioButton4.CheckedChanged, AddressOf OnPreset3Checked
        AddHandler RadioButton7.CheckedChanged, AddressOf OnPreset4Checked
        AddHandler RadioButton6.CheckedChanged, AddressOf OnPreset5Checked
        AddHandler RadioButton5.CheckedChanged, AddressOf OnPreset6Checked
        AddHandler RadioButton8.CheckedChanged, AddressOf OnPreset7Checked

        AddHandler LoadWorker.DoWork, AddressOf OnReadDoWork
        AddHandler LoadWorker.ProgressChanged, AddressOf OnReadProgress
        AddHandler LoadWorker.RunWorkerCompleted, AddressOf OnReadCompleted
        AddHandler ScanWorker.DoWork, AddressOf OnWriteDoWork
        AddHandler ScanWorker.ProgressChanged, AddressOf OnWriteProgress
        AddHandler ScanWorker.RunWorkerCompleted, AddressOf OnWriteCompleted
    End Sub

    ''' <summary>
    ''' DecoderManagerControl listens for Save_Me (raised once the editor has bound its data) through these two.
    ''' </summary>
    Friend Sub AddResetListener(ByVal handler As ActionHandler)
        AddHandler Save_Me, handler
    End Sub

    Friend Sub RemoveResetListener(ByVal handler As ActionHandler)
        RemoveHandler Save_Me, handler
    End Sub

End Class
