' Builds DCC command sequences from the dialog's inputs and writes each one to the logger console
' with a leading count byte. Button1 builds a binary-state output sequence. Button3 picks one of
' four function builders, depending on the long-address box and on whether the function number is
' above 127. The long-address box also sets the address spinner's limit to 9999 or 127.
Namespace SYNOLIA
Public Class DCCTestDialog
  Private ByteHelper As New DCCDevice.DccPacketBuilder
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    Dim NewTriplet() As Byte = ByteHelper.GetBinaryStateControlSeq(Convert.ToInt32(AddrNumericUpDown1.Value), Convert.ToByte(PairNumericUpDown1.Value), Convert.ToByte(OutputNumericUpDown1.Value), OnRadioButton1.Checked)
    ' A VB array bound is the upper index, so this has NewTriplet.Length + 1 slots: one for the
    ' count byte, then the whole sequence.
    Dim NextBytes(NewTriplet.Length) As Byte
    ' The count byte is the length minus 2, so a 3-byte sequence gives 1.
    NextBytes(0) = NewTriplet.Length - 2
    Array.ConstrainedCopy(NewTriplet, 0, NextBytes, 1, NewTriplet.Length)
    DeviceProtocol.Logger.ConsoleWrite(NextBytes)
  End Sub
  Private Sub LongAddressCheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LongAddressCheckBox1.CheckedChanged
    If LongAddressCheckBox1.Checked Then
      AddrNumericUpDown3.Maximum = New Decimal(9999)
    Else
      ' Lowers the address before the limit drops, so short-address packets get a value that fits
      ' the 127 range.
      If AddrNumericUpDown3.Value > 127 Then
        AddrNumericUpDown3.Value = 127
      End If
      AddrNumericUpDown3.Maximum = New Decimal(127)
    End If
  End Sub

  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    Dim NextPacket As Byte()
    Dim NextBytes() As Byte 'single byte count + packet
    If LongAddressCheckBox1.Checked = True Then
      ' Function numbers above 127 use the Integer-taking builders. Smaller ones go through the
      ' Byte overloads.
      If FunctionNumericUpDown3.Value > 127 Then
        NextPacket = ByteHelper.GetDCCLongAddressFunctionControlSeq(Convert.ToInt32(AddrNumericUpDown3.Value), Convert.ToInt32(FunctionNumericUpDown3.Value), OnRadioButton3.Checked)
      Else
        NextPacket = ByteHelper.GetDCCLongFunctionControlSeq(Convert.ToInt32(AddrNumericUpDown3.Value), Convert.ToByte(FunctionNumericUpDown3.Value), OnRadioButton3.Checked)
      End If
    Else
      If FunctionNumericUpDown3.Value > 127 Then
        ' Convert.ToByte fits here because the spinner limit is 127 in short mode.
        NextPacket = ByteHelper.GetDCCShortAddressFunctionControlSeq(Convert.ToByte(AddrNumericUpDown3.Value), Convert.ToInt32(FunctionNumericUpDown3.Value), OnRadioButton3.Checked)
      Else
        NextPacket = ByteHelper.GetDCCShortFunctionControlSeq(Convert.ToByte(AddrNumericUpDown3.Value), Convert.ToByte(FunctionNumericUpDown3.Value), OnRadioButton3.Checked)
      End If
    End If
    'make the beginning byte buffer
    NextBytes = New Byte(NextPacket.Length) {}
    NextBytes(0) = NextPacket.Length - 2 'use the length-2 so that we have a length byte
    Array.ConstrainedCopy(NextPacket, 0, NextBytes, 1, NextPacket.Length)
    DeviceProtocol.Logger.ConsoleWrite(NextBytes)
  End Sub

End Class
End Namespace
