' Tracks edits to the configuration inputs and writes numbers derived from a grid row back into
' the selected text box, marshalling each UI change onto the control's thread. The twenty input
' handlers raise the ValueEdited flag and pass the sender to SelectInputTextBox. UpdateStatusRow
' later reads that flag and, when it is raised, stores row + 1 in _activeChannel for
' RefreshTextBoxesA, which either writes and commits the number or marks a clash. CheckThresholdA
' and CheckThresholdB follow the same path through _altCounter and _otherCounter, gated by
' ColorEdited and NameEdited, and every flag and counter is shared through Interlocked calls.
Imports System.Threading
Imports ComponentFactory.Krypton.Toolkit

Partial Public NotInheritable Class ConfigurationView
    Inherits System.Windows.Forms.UserControl

#Region " VB Process Control "
    ''' <summary>
    ''' The twenty handlers in this region have identical bodies, so changing only one makes that
    ''' input behave differently from all the others.
    ''' </summary>
    Private Sub HandleInputChanged01(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            ' VB converts True to -1 when it is stored in the numeric flag, which is why the
            ' readers in this file compare the flag with -1 rather than 1.
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged02(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged03(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged04(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged05(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged06(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged07(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged08(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged09(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged10(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged11(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged12(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged13(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged14(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged15(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged16(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged17(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged18(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged19(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub

    Private Sub HandleInputChanged20(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me
            Interlocked.Exchange(.ValueEdited, True)
            .SelectInputTextBox(sender)
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Writes the row's channel number into the selected box when the value flag is raised, then
    ''' highlights the row whether or not the flag is raised.
    ''' </summary>
    Private Sub UpdateStatusRow(ByVal row As Byte)
        If Interlocked.Read(ValueEdited) = -1 Then
            ' A Byte plus an Integer literal widens to Integer, so row 0 stores 1 and row 255
            ' stores 256 without overflowing; RefreshTextBoxesA later turns this stored number
            ' into text.
            Interlocked.Exchange(_activeChannel, row + 1)
            ' Invoke blocks until the UI thread has finished the refresh, so the row highlight
            ' below is always applied after it.
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(AddressOf RefreshTextBoxesA))
            Else
                RefreshTextBoxesA()
            End If
        End If
        If Me.InvokeRequired Then
            ' The row is boxed into the argument array, and RowUpdateHandler's signature has to
            ' match ApplyRowHighlight for Invoke to call it.
            Me.Invoke(New RowUpdateHandler(AddressOf ApplyRowHighlight), New Object() {row})
        Else
            ApplyRowHighlight(row)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same marshalling as the highlight path but dims the row, with no flag check.
    ''' </summary>
    Private Sub DispatchRowUpdate(ByVal row As Byte)
        If Me.InvokeRequired Then
            Me.Invoke(New RowUpdateHandler(AddressOf ApplyRowDimming), New Object() {row})
        Else
            ApplyRowDimming(row)
        End If
    End Sub

    Private Sub ApplyRowHighlight(ByVal row As Byte)
        ' Only columns 0 to 3 are recoloured, so the grid needs at least four columns and row must
        ' be a valid row index, or Item throws.
        For col As Byte = 0 To 3
            ' The colour is read from the current global Krypton palette on every call, so a
            ' change of palette takes effect the next time a row is highlighted.
            GetSwitchDataGridView().Item(col, row).Style.BackColor = KryptonManager.CurrentGlobalPalette.GetBackColor1(CType(7, PaletteBackStyle), CType(4104, PaletteState))
        Next
    End Sub

    Private Sub ApplyRowDimming(ByVal row As Byte)
        For col As Byte = 0 To 3
            GetSwitchDataGridView().Item(col, row).Style.BackColor = KryptonManager.CurrentGlobalPalette.GetBackColor1(CType(34, PaletteBackStyle), PaletteState.Normal)
        Next
    End Sub

    Private Sub CheckThresholdA(ByVal row As Byte, ByVal value As Integer)
        ' The VB And operator evaluates both sides. The magnitude test passes for 65 or -65 but
        ' fails for 64 or -64, and the write also needs the colour flag to be raised.
        If Math.Abs(value) > 64 And Interlocked.Read(ColorEdited) = -1 Then
            Interlocked.Exchange(_altCounter, row + 1)
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(AddressOf SyncTextBoxesA))
            Else
                SyncTextBoxesA()
            End If
        End If
    End Sub

    Private Sub CheckThresholdB(ByVal row As Byte, ByVal value As Integer)
        ' The value parameter is not read here; only the name flag decides whether the row number
        ' is written.
        If Interlocked.Read(NameEdited) = -1 Then
            Interlocked.Exchange(_otherCounter, row + 1)
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(AddressOf SyncTextBoxesB))
            Else
                SyncTextBoxesB()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes two passes over NamedControls. The first looks for a clash with the stored channel
    ''' number, and the second either writes and commits that number or marks the selected box and
    ''' explains the clash in the note label.
    ''' </summary>
    Private Sub RefreshTextBoxesA()
        Dim baseName As String
        Dim isDuplicate As Boolean = False
        Dim textBox As KryptonTextBox

        For Each ctl As Control In NamedControls
            ' InStr returns 0 when the looked-up string is absent from the name, so only text
            ' boxes whose names lack it are considered.
            If InStr(ctl.Name, StringResources.LookupString(1433184115)) = 0 AndAlso TypeOf ctl Is KryptonTextBox Then
                textBox = TryCast(ctl, KryptonTextBox)
                ' Stripping the looked-up string gives the base name, which is what gets compared
                ' with SelectedTextBoxName.
                baseName = Replace(textBox.Name, StringResources.LookupString(1433183956), String.Empty)
                ' Two fixed base names and the selected box itself are excluded, so a box never
                ' clashes with its own text. For example, with _activeChannel at 3, any other
                ' included box showing "3" sets isDuplicate.
                If baseName <> StringResources.LookupString(1433170954) And baseName <> StringResources.LookupString(1433170962) And baseName <> SelectedTextBoxName And textBox.Text = CStr(Interlocked.Read(_activeChannel)) Then
                    isDuplicate = True
                    Exit For
                End If
            End If
        Next

        ' When there is no clash, only the first box whose base name matches the selection
        ' receives the number, and the value is then committed.
        If Not isDuplicate Then
            For Each ctl As Control In NamedControls
                If InStr(ctl.Name, StringResources.LookupString(1433184115)) = 0 AndAlso TypeOf ctl Is KryptonTextBox Then
                    textBox = TryCast(ctl, KryptonTextBox)
                    If SelectedTextBoxName = Replace(textBox.Name, StringResources.LookupString(1433183956), String.Empty) Then
                        textBox.Text = CStr(Interlocked.Read(_activeChannel))
                        Exit For
                    End If
                End If
            Next
            ' CommitSelectedValue runs even if no box matched the selected name.
            CommitSelectedValue()
        Else
            ' When there is a clash, the selected box turns yellow and nothing is committed; the
            ' note label shows the channel number between two looked-up strings.
            For Each ctl As Control In NamedControls
                If InStr(ctl.Name, StringResources.LookupString(1433184115)) = 0 AndAlso TypeOf ctl Is KryptonTextBox Then
                    textBox = TryCast(ctl, KryptonTextBox)
                    If SelectedTextBoxName = Replace(textBox.Name, StringResources.LookupString(1433183956), String.Empty) Then
                        textBox.StateCommon.Back.Color1 = Color.Yellow
                        Exit For
                    End If
                End If
            Next
            GetNoteLabel().Text = StringResources.LookupString(1433184211) & CStr(Interlocked.Read(_activeChannel)) & StringResources.LookupString(1433184165)
        End If
    End Sub

    ''' <summary>
    ''' Writes _altCounter into the selected box and commits it, without the duplicate check that
    ''' RefreshTextBoxesA performs.
    ''' </summary>
    Private Sub SyncTextBoxesA()
        For Each ctl As Control In NamedControls
            Dim textBox As KryptonTextBox
            If InStr(ctl.Name, StringResources.LookupString(1433184115)) = 0 AndAlso TypeOf ctl Is KryptonTextBox Then
                textBox = TryCast(ctl, KryptonTextBox)
                If SelectedTextBoxName = Replace(textBox.Name, StringResources.LookupString(1433183956), String.Empty) Then
                    textBox.Text = CStr(Interlocked.Read(_altCounter))
                    Exit For
                End If
            End If
        Next
        CommitSelectedValue()
    End Sub

    ''' <summary>
    ''' Matches SyncTextBoxesA but writes _otherCounter, so this path also skips the duplicate
    ''' check.
    ''' </summary>
    Private Sub SyncTextBoxesB()
        For Each ctl As Control In NamedControls
            Dim textBox As KryptonTextBox
            If InStr(ctl.Name, StringResources.LookupString(1433184115)) = 0 AndAlso TypeOf ctl Is KryptonTextBox Then
                textBox = TryCast(ctl, KryptonTextBox)
                If SelectedTextBoxName = Replace(textBox.Name, StringResources.LookupString(1433183956), String.Empty) Then
                    textBox.Text = CStr(Interlocked.Read(_otherCounter))
                    Exit For
                End If
            End If
        Next
        CommitSelectedValue()
    End Sub

    ''' <summary>
    ''' Matches the signatures of ApplyRowHighlight and ApplyRowDimming so that Control.Invoke can
    ''' pass them the boxed row argument.
    ''' </summary>
    Private Delegate Sub RowUpdateHandler(ByVal row As Byte)
End Class
