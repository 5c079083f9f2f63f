''' <summary>
''' The panel of KDecoderUpdateDialog. IsNewerVersion looks in the decoder database's update files
''' (DecoderDataSet.GetChangeTable(): column 0 the decoder type id, column 1 the file name, column 3
''' the version) for a file of the decoder type whose version is above the decoder's (version major *
''' 256 + minor); it keeps the newest one, whose version GetHighByte/GetLowByte (and
''' GetPrimaryValue/GetSecondaryValue) hand back. The buttons close the dialog with Yes (update the
''' whole decoder), No (update only the changed values) or Cancel.
''' </summary>
Public Class KDecoderUpdater
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents InfoLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FileLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents AllButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ChangedButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents AbortButton As ComponentFactory.Krypton.Toolkit.KryptonButton

    Private _highByte As Byte
    Private _lowByte As Byte

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.InfoLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.FileLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.AllButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ChangedButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.AbortButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SuspendLayout()
        Me.InfoLabel.Location = New System.Drawing.Point(8, 8)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(590, 20)
        Me.InfoLabel.Text = String.Empty
        Me.FileLabel.Location = New System.Drawing.Point(8, 34)
        Me.FileLabel.Name = "FileLabel"
        Me.FileLabel.Size = New System.Drawing.Size(590, 20)
        Me.FileLabel.Text = String.Empty
        Me.AllButton.Location = New System.Drawing.Point(8, 260)
        Me.AllButton.Name = "AllButton"
        Me.AllButton.Size = New System.Drawing.Size(190, 25)
        Me.AllButton.Text = "Alle Werte schreiben"
        Me.ChangedButton.Location = New System.Drawing.Point(206, 260)
        Me.ChangedButton.Name = "ChangedButton"
        Me.ChangedButton.Size = New System.Drawing.Size(190, 25)
        Me.ChangedButton.Text = "Nur geänderte Werte"
        Me.AbortButton.Location = New System.Drawing.Point(404, 260)
        Me.AbortButton.Name = "AbortButton"
        Me.AbortButton.Size = New System.Drawing.Size(190, 25)
        Me.AbortButton.Text = "Abbrechen"
        Me.Controls.Add(Me.InfoLabel)
        Me.Controls.Add(Me.FileLabel)
        Me.Controls.Add(Me.AllButton)
        Me.Controls.Add(Me.ChangedButton)
        Me.Controls.Add(Me.AbortButton)
        Me.Name = "KDecoderUpdater"
        Me.Size = New System.Drawing.Size(606, 298)
        Me.ResumeLayout(False)
    End Sub

    Private Shared Function ToInt(ByVal value As Object) As Integer
        If value Is Nothing OrElse IsDBNull(value) Then Return 0
        Return CInt(value)
    End Function

    ''' <summary>
    ''' True when the update files hold a version of decoderTypeId above versionMajor.versionMinor.
    ''' </summary>
    Friend Function IsNewerVersion(ByVal decoderTypeId As Object, ByVal manufacturer As Object, ByVal versionMajor As Object, ByVal versionMinor As Object) As Boolean
        Dim current As Integer = ToInt(versionMajor) * 256 + ToInt(versionMinor)
        Dim newest As Integer = -1
        Dim newestFile As String = String.Empty
        Dim key As String = If(decoderTypeId Is Nothing OrElse IsDBNull(decoderTypeId), String.Empty, decoderTypeId.ToString())
        _highByte = CByte(ToInt(versionMajor) And 255)
        _lowByte = CByte(ToInt(versionMinor) And 255)
        For Each row As DataRow In DecoderDataSetModule.GetDecoderDataSet().GetChangeTable().Rows
            If row.RowState <> DataRowState.Deleted AndAlso String.Equals(row(0).ToString(), key, StringComparison.OrdinalIgnoreCase) Then
                Dim version As Integer = ToInt(row(3))
                If version > newest Then
                    newest = version
                    newestFile = row(1).ToString()
                End If
            End If
        Next
        If newest > current Then
            _highByte = CByte((newest \ 256) And 255)
            _lowByte = CByte(newest Mod 256)
            InfoLabel.Text = String.Format("{0}.{1} -> {2}.{3}", ToInt(versionMajor), ToInt(versionMinor), _highByte, _lowByte)
            FileLabel.Text = newestFile
            Return True
        End If
        Return False
    End Function

    Friend Function GetHighByte() As Byte
        Return _highByte
    End Function

    Friend Function GetLowByte() As Byte
        Return _lowByte
    End Function

    Friend Function GetPrimaryValue() As Byte
        Return _highByte
    End Function

    Friend Function GetSecondaryValue() As Byte
        Return _lowByte
    End Function

    Private Sub CloseWith(ByVal result As DialogResult)
        If Me.ParentForm IsNot Nothing Then
            Me.ParentForm.DialogResult = result
            Me.ParentForm.Close()
        End If
    End Sub

    Private Sub AllButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AllButton.Click
        CloseWith(DialogResult.Yes)
    End Sub

    Private Sub ChangedButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChangedButton.Click
        CloseWith(DialogResult.No)
    End Sub

    Private Sub AbortButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AbortButton.Click
        CloseWith(DialogResult.Cancel)
    End Sub

End Class
