Namespace SYNOLIA
''' <summary>
''' Dialog for asking a range of IDs to read, or whether the known cards or entities should be read instead.
''' </summary>
Public Class CVRangeReaderDialog

    ' Text
    Dim CVTextName As String

    ' Range
    Dim RangeMinimum As Integer = 1
    ''' <summary>
    ''' These defaults match the designer's 1 and 1024.
    ''' </summary>
    Dim RangeMaximum As Integer = 1024

    ' Read options
    Dim IsReadingRange As Boolean = False
    Dim RemoveUnknownIsChecked As Boolean = False
    Dim DataSource As Boolean = False
    Dim AddNewCVsIsChecked As Boolean = False
    Dim IntensiveIsChecked As Boolean = False

#Region "Control handling"

    ' Handles the changing of the minimum direct value.
    Private Sub Minimum_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinNumericUpDown.ValueChanged
        ' The control raises ValueChanged only when its value actually differs, so writing the
        ' same value back in SetMinValue does not loop.
        SetMinValue(MinNumericUpDown.Value)
    End Sub

    ' Handles the changing of the maximum direct value.
    Private Sub Maximum_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxNumericUpDown.ValueChanged
        SetMaxValue(MaxNumericUpDown.Value)
    End Sub

    ' Handles the checking of the ReadRange button.
    Private Sub Range_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadRangeRadioButton.CheckedChanged
        IsReadingRange = ReadRangeRadioButton.Checked

        MinNumericUpDown.Enabled = IsReadingRange
        MaxNumericUpDown.Enabled = IsReadingRange
        ' Disabling AddNewCheckBox does not clear AddNewCVsIsChecked, so IsAddNewChecked keeps the
        ' last choice.
        AddNewCheckBox.Enabled = IsReadingRange
    End Sub

    ' Handles the checking of the RemoveUnknown button.
    Private Sub RemoveUnknown_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveUnknownCheckBox.CheckedChanged
        RemoveUnknownIsChecked = RemoveUnknownCheckBox.Checked

        IntensiveCheckBox.Enabled = RemoveUnknownIsChecked Or AddNewCVsIsChecked
    End Sub

    ' Handles the checking of the AddNew button.
    Private Sub AddNew_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewCheckBox.CheckedChanged
        AddNewCVsIsChecked = AddNewCheckBox.Checked

        IntensiveCheckBox.Enabled = RemoveUnknownIsChecked Or AddNewCVsIsChecked
    End Sub

    ' Handles the checking of the Intensive button.
    Private Sub Intensive_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntensiveCheckBox.CheckedChanged
        IntensiveIsChecked = IntensiveCheckBox.Checked
    End Sub

#End Region

#Region "Setters and getters"

    ' Sets the minimum value of the range.
    Friend Sub SetMinValue(ByVal value As Integer)
        ' The value must lie between 1 and the current maximum, or the assignment to
        ' MinNumericUpDown.Value throws.
        RangeMinimum = value
        MinNumericUpDown.Value = New Decimal(value)
        ' Min's Maximum is always Max's value and Max's Minimum is always Min's value, so the user
        ' can never pick From above To.
        MaxNumericUpDown.Minimum = New Decimal(value)
    End Sub
    Friend Function GetMinValue() As Integer
        Return RangeMinimum
    End Function

    ' Sets the maximum value of the range.
    Friend Sub SetMaxValue(ByVal value As Integer)
        ' The value must lie between the current minimum and 1024, or the assignment to
        ' MaxNumericUpDown.Value throws.
        RangeMaximum = value
        MaxNumericUpDown.Value = New Decimal(value)
        MinNumericUpDown.Maximum = New Decimal(value)
    End Sub
    Friend Function GetMaxValue() As Integer
        Return RangeMaximum
    End Function

    ' Sets the text string.
    Friend Sub SetSourceName(ByVal value As String)
        CVTextName = value

        ' Sets the window title
        Me.Text = String.Format(Me.Text, CVTextName)
        ' String.Format replaces the {0} placeholder in the current text, so only the first call
        ' takes effect. Texts without {0} pass through unchanged.
        ReadKnownRadioButton.Text = String.Format(ReadKnownRadioButton.Text, CVTextName)
        ReadRangeRadioButton.Text = String.Format(ReadRangeRadioButton.Text, CVTextName)
        RemoveUnknownCheckBox.Text = String.Format(RemoveUnknownCheckBox.Text, CVTextName)
        AddNewCheckBox.Text = String.Format(AddNewCheckBox.Text, CVTextName)
    End Sub

    Friend Sub SetExtraOptionsVisible(ByVal value As Boolean)
        DataSource = value

        RemoveUnknownCheckBox.Visible = DataSource
        AddNewCheckBox.Visible = DataSource
        IntensiveCheckBox.Visible = DataSource
    End Sub

    Friend Function IsReadRangeChecked() As Boolean
        Return IsReadingRange
    End Function

    Friend Function IsRemoveUnknownChecked() As Boolean
        Return RemoveUnknownIsChecked
    End Function

    Friend Function IsAddNewChecked() As Boolean
        Return AddNewCVsIsChecked
    End Function

    Friend Function IsIntensiveAvailable() As Boolean
        ' Disabling IntensiveCheckBox does not clear its Checked state, so both supporting options
        ' are tested again here.
        Return IntensiveIsChecked And (RemoveUnknownIsChecked Or AddNewCVsIsChecked)
    End Function

#End Region

End Class
End Namespace
