' Accessors the logic parts of BitFlagEditor call; they return the controls of BitFlagEditor.Designer.vb.
Partial Public NotInheritable Class BitFlagEditor

    Friend Function GetPageNumeric() As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Return PageNumeric
    End Function
    Friend Function GetMainPanel() As ComponentFactory.Krypton.Toolkit.KryptonPanel
        Return MainPanel
    End Function
    Friend Function GetFooterPanel() As ComponentFactory.Krypton.Toolkit.KryptonPanel
        Return FooterPanel
    End Function
    Friend Function GetEntryBindingSource() As System.Windows.Forms.BindingSource
        Return EntryBindingSource
    End Function
    Friend Function GetProgressBar() As AC.ExtendedRenderer.Toolkit.KryptonProgressBar
        Return ProgressBar
    End Function
    Friend Function GetPageTree() As ComponentFactory.Krypton.Toolkit.KryptonTreeView
        Return PageTree
    End Function
    Friend Function GetTargetLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return TargetLabel
    End Function
    Friend Function GetInputTextBox() As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Return InputTextBox
    End Function
    Friend Function GetWrapCheck() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return WrapCheck
    End Function
    Friend Function GetVisibleCheck() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return VisibleCheck
    End Function
    Friend Function GetSidePanel() As ComponentFactory.Krypton.Toolkit.KryptonPanel
        Return SidePanel
    End Function
    Friend Function GetSearchCheck() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return SearchCheck
    End Function
    Friend Function GetReadOnlyCheck() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return ReadOnlyCheck
    End Function
    Friend Function GetEnableCheck() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return EnableCheck
    End Function
    Friend Function GetCountLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return CountLabel
    End Function
    Friend Function GetCountBindingSource() As System.Windows.Forms.BindingSource
        Return CountBindingSource
    End Function
    Friend Function GetCaseCheck() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return CaseCheck
    End Function
    Friend Function GetValueLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return ValueLabel
    End Function
    Friend Function GetTypeLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return TypeLabel
    End Function
    Friend Function GetTotalLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return TotalLabel
    End Function
    Friend Function GetSummaryLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return SummaryLabel
    End Function
    Friend Function GetStatusLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return StatusLabel
    End Function
    Friend Function GetSizeLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return SizeLabel
    End Function
    Friend Function GetScanWorker() As System.ComponentModel.BackgroundWorker
        Return ScanWorker
    End Function
    Friend Function GetRunButton() As ComponentFactory.Krypton.Toolkit.KryptonButton
        Return RunButton
    End Function
    Friend Function GetRangeLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return RangeLabel
    End Function
    Friend Function GetPathLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return PathLabel
    End Function
    Friend Function GetOffsetLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return OffsetLabel
    End Function
    Friend Function GetNotesLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return NotesLabel
    End Function
    Friend Function GetNameLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return NameLabel
    End Function
    Friend Function GetLoadWorker() As System.ComponentModel.BackgroundWorker
        Return LoadWorker
    End Function
    Friend Function GetLimitLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return LimitLabel
    End Function
    Friend Function GetKeyLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return KeyLabel
    End Function
    Friend Function GetHintLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return HintLabel
    End Function
    Friend Function GetHeaderLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return HeaderLabel
    End Function
    Friend Function GetDetailLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return DetailLabel
    End Function
    Friend Function GetRadioButton1() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Return RadioButton1
    End Function
    Friend Function GetRadioButton2() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Return RadioButton2
    End Function
    Friend Function GetRadioButton3() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Return RadioButton3
    End Function
    Friend Function GetRadioButton4() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Return RadioButton4
    End Function
    Friend Function GetRadioButton5() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Return RadioButton5
    End Function
    Friend Function GetRadioButton6() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Return RadioButton6
    End Function
    Friend Function GetRadioButton7() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Return RadioButton7
    End Function
    Friend Function GetRadioButton8() As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Return RadioButton8
    End Function
    Friend Function GetProgressLabel() As ComponentFactory.Krypton.Toolkit.KryptonLabel
        Return SourceLabel
    End Function
    Friend Function GetBit1Check() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return ExactCheck
    End Function
    Friend Function GetBit5Check() As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Return FilterCheck
    End Function

End Class
