' A real screen of the program, opened under Xvfb through the Krypton stand-in.
Public Class StandInScreenTests

    <Fact>
    Public Sub RangeReaderDialogKeepsFromBelowTo()
        Using dialog As New SYNOLIA.CVRangeReaderDialog()
            dialog.Show()
            Assert.False(dialog.MinNumericUpDown.Enabled)
            dialog.ReadRangeRadioButton.Checked = True
            Assert.True(dialog.IsReadRangeChecked())
            Assert.True(dialog.MinNumericUpDown.Enabled AndAlso dialog.MaxNumericUpDown.Enabled)

            dialog.MaxNumericUpDown.Value = 200
            dialog.MinNumericUpDown.Value = 50
            Assert.Equal(50, dialog.GetMinValue())
            Assert.Equal(200, dialog.GetMaxValue())
            Assert.Equal(200D, dialog.MinNumericUpDown.Maximum)
            Assert.Equal(50D, dialog.MaxNumericUpDown.Minimum)
            Assert.Equal(DialogResult.OK, dialog.ReadButton.DialogResult)
        End Using
    End Sub
End Class
