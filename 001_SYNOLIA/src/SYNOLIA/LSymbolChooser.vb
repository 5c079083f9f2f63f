Imports ComponentFactory.Krypton.Toolkit

Namespace SYNOLIA
''' <summary>
''' Lets the user pick one of the built-in symbols (the images of ImageResources3) for a loco.
''' The symbol given to the constructor is selected at the start; GetSymbolName gives the choice
''' once the dialog returns OK.
''' </summary>
Public Class LSymbolChooser
    Inherits KryptonForm

    Friend WithEvents SymbolListView As System.Windows.Forms.ListView
    Friend WithEvents SymbolImageList As System.Windows.Forms.ImageList
    Friend WithEvents OkButton As KryptonButton
    Friend WithEvents CancelChoiceButton As KryptonButton
    Private _symbolName As String

    Public Sub New(ByVal symbolName As String)
        InitializeComponent()
        _symbolName = symbolName
        FillSymbols()
    End Sub

    Public Function GetSymbolName() As String
        Return _symbolName
    End Function

    Private Sub InitializeComponent()
        Me.SymbolListView = New System.Windows.Forms.ListView()
        Me.SymbolImageList = New System.Windows.Forms.ImageList()
        Me.OkButton = New KryptonButton()
        Me.CancelChoiceButton = New KryptonButton()
        Me.SymbolImageList.ImageSize = New Size(48, 48)
        Me.SymbolImageList.ColorDepth = ColorDepth.Depth32Bit
        Me.SymbolListView.SetBounds(8, 8, 464, 360)
        Me.SymbolListView.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.SymbolListView.LargeImageList = Me.SymbolImageList
        Me.SymbolListView.MultiSelect = False
        Me.SymbolListView.HideSelection = False
        Me.SymbolListView.Name = "SymbolListView"
        Me.OkButton.SetBounds(272, 376, 96, 28)
        Me.OkButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Text = "OK"
        Me.OkButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CancelChoiceButton.SetBounds(376, 376, 96, 28)
        Me.CancelChoiceButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.CancelChoiceButton.Name = "CancelChoiceButton"
        Me.CancelChoiceButton.Text = "Cancel"
        Me.CancelChoiceButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ClientSize = New Size(480, 412)
        Me.Controls.AddRange(New Control() {Me.SymbolListView, Me.OkButton, Me.CancelChoiceButton})
        Me.AcceptButton = Me.OkButton
        Me.CancelButton = Me.CancelChoiceButton
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Name = "LSymbolChooser"
        Me.Text = "Symbol"
    End Sub

    ''' <summary>Lists every image that the symbol resources hold, by resource name.</summary>
    Private Sub FillSymbols()
        Dim entries As Global.System.Resources.ResourceSet = Nothing
        Try
            entries = ImageResources3.GetResourceManager().GetResourceSet(Global.System.Globalization.CultureInfo.CurrentUICulture, True, True)
        Catch ex As Global.System.Resources.MissingManifestResourceException
            entries = Nothing
        End Try
        If entries Is Nothing Then Return
        Dim names As New List(Of String)
        For Each entry As System.Collections.DictionaryEntry In entries
            If TypeOf entry.Value Is Image Then
                names.Add(CStr(entry.Key))
                SymbolImageList.Images.Add(CStr(entry.Key), DirectCast(entry.Value, Image))
            End If
        Next
        names.Sort()
        For Each name As String In names
            Dim item As ListViewItem = SymbolListView.Items.Add(name, name, name)
            If name = _symbolName Then item.Selected = True
        Next
    End Sub

    Private Sub OnSymbolSelected(ByVal sender As Object, ByVal e As EventArgs) Handles SymbolListView.SelectedIndexChanged
        If SymbolListView.SelectedItems.Count > 0 Then
            _symbolName = SymbolListView.SelectedItems(0).Text
        End If
    End Sub

    Private Sub OnSymbolDoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles SymbolListView.DoubleClick
        If SymbolListView.SelectedItems.Count > 0 Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

End Class
End Namespace
