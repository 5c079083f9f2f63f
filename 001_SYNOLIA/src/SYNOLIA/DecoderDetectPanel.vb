Imports System.ComponentModel

''' <summary>
''' Detects the decoder on the programming track for KDetectDecoderProgDialog: reads CV 8
''' (manufacturer) and CV 7 (version) through the command station, lists the decoder types of that
''' manufacturer from the decoder database and hands back the chosen one (Manufacturer, Decoder).
''' OK closes the dialog with DialogResult.OK once a decoder type is chosen; Cancel closes it with
''' Cancel.
''' </summary>
Public Class DecoderDetectPanel
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DecoderListBox As System.Windows.Forms.ListBox
    Friend WithEvents DetectButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OkButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents AbortButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ReadWorker As System.ComponentModel.BackgroundWorker

    Private _reader As New DeviceProtocol.BlockCipher()
    Private _cv8 As Byte
    Private _cv7 As Byte
    Private _rows As New List(Of DataRow)

    ''' <summary>ManufacturerId read from CV 8; -1 until a read succeeded.</summary>
    Public Manufacturer As Integer = -1
    ''' <summary>DecoderTypeId of the chosen decoder type; Nothing until one is chosen.</summary>
    Public Decoder As Object = Nothing

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DecoderListBox = New System.Windows.Forms.ListBox()
        Me.DetectButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.OkButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.AbortButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ReadWorker = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        Me.StatusLabel.Location = New System.Drawing.Point(8, 8)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(300, 20)
        Me.StatusLabel.Text = String.Empty
        Me.DecoderListBox.Location = New System.Drawing.Point(8, 34)
        Me.DecoderListBox.Name = "DecoderListBox"
        Me.DecoderListBox.Size = New System.Drawing.Size(300, 240)
        Me.DetectButton.Location = New System.Drawing.Point(8, 282)
        Me.DetectButton.Name = "DetectButton"
        Me.DetectButton.Size = New System.Drawing.Size(96, 25)
        Me.DetectButton.Text = "Erkennen"
        Me.OkButton.Location = New System.Drawing.Point(110, 282)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(96, 25)
        Me.OkButton.Text = "OK"
        Me.OkButton.Enabled = False
        Me.AbortButton.Location = New System.Drawing.Point(212, 282)
        Me.AbortButton.Name = "AbortButton"
        Me.AbortButton.Size = New System.Drawing.Size(96, 25)
        Me.AbortButton.Text = "Abbrechen"
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.DecoderListBox)
        Me.Controls.Add(Me.DetectButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.AbortButton)
        Me.Name = "DecoderDetectPanel"
        Me.Size = New System.Drawing.Size(317, 342)
        Me.ResumeLayout(False)
    End Sub

    Friend Function IsRunning() As Boolean
        Return ReadWorker.IsBusy
    End Function

    Private Sub DetectButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DetectButton.Click
        If ReadWorker.IsBusy Then Return
        DetectButton.Enabled = False
        OkButton.Enabled = False
        DecoderListBox.Items.Clear()
        _rows.Clear()
        Manufacturer = -1
        Decoder = Nothing
        StatusLabel.Text = "CV 8 / CV 7 ..."
        ReadWorker.RunWorkerAsync()
    End Sub

    ''' <summary>Runs on the worker thread: CV 8 first, then CV 7; True when both answered.</summary>
    Private Sub ReadWorker_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles ReadWorker.DoWork
        Dim cv8 As Byte = 0
        Dim cv7 As Byte = 0
        Dim ok As Boolean = _reader.ReadChannel(8, cv8, 0, False, 0)
        If ok Then ok = _reader.ReadChannel(7, cv7, 0, False, 0)
        _cv8 = cv8
        _cv7 = cv7
        e.Result = ok
    End Sub

    Private Sub ReadWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles ReadWorker.RunWorkerCompleted
        DetectButton.Enabled = True
        If e.Error IsNot Nothing OrElse Not CBool(e.Result) Then
            StatusLabel.Text = "Kein Decoder erkannt"
            Return
        End If
        Manufacturer = _cv8
        StatusLabel.Text = String.Format("CV 8 = {0}, CV 7 = {1}", _cv8, _cv7)
        Dim table As DataTable = DecoderDataSetModule.GetDecoderDataSet().GetParamTable()
        Dim preselect As Integer = -1
        For Each row As DataRow In table.Rows
            If row.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(row("Manufacturer")) AndAlso CInt(row("Manufacturer")) = _cv8 Then
                _rows.Add(row)
                DecoderListBox.Items.Add(row("Name").ToString())
                If preselect < 0 AndAlso table.Columns.Contains("Version") AndAlso Not IsDBNull(row("Version")) AndAlso CInt(row("Version")) = _cv7 Then
                    preselect = _rows.Count - 1
                End If
            End If
        Next
        If _rows.Count = 0 Then
            StatusLabel.Text = StatusLabel.Text & " - kein Decoder dieses Herstellers in der Datenbank"
        ElseIf preselect >= 0 Then
            DecoderListBox.SelectedIndex = preselect
        ElseIf _rows.Count = 1 Then
            DecoderListBox.SelectedIndex = 0
        End If
    End Sub

    Private Sub DecoderListBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DecoderListBox.SelectedIndexChanged
        If DecoderListBox.SelectedIndex >= 0 Then
            Decoder = _rows(DecoderListBox.SelectedIndex)("DecoderTypeId")
            OkButton.Enabled = True
        Else
            Decoder = Nothing
            OkButton.Enabled = False
        End If
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        If Decoder Is Nothing Then Return
        Me.ParentForm.DialogResult = DialogResult.OK
        Me.ParentForm.Close()
    End Sub

    Private Sub AbortButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AbortButton.Click
        If ReadWorker.IsBusy Then Return
        Me.ParentForm.DialogResult = DialogResult.Cancel
        Me.ParentForm.Close()
    End Sub

End Class
