Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports ComponentFactory.Krypton.Toolkit

<ToolboxBitmap(GetType(ComponentFactory.Krypton.Toolkit.KryptonComboBox), "ToolboxBitmaps.KryptonComboBox.bmp")> _
<DefaultProperty("Text")> _
<DefaultBindingProperty("Text")> _
<DefaultEvent("SelectedIndexChanged")> _
<ToolboxItem(True)> _
<ComVisible(True)> _
<LookupBindingProperties("DataSource", "DisplayMember", "ValueMember", "SelectedValue")> _
<ClassInterface(ClassInterfaceType.AutoDispatch)> _
Public NotInheritable Class ListItemComboBox : Inherits ComponentFactory.Krypton.Toolkit.KryptonComboBox

    Public Sub New()
        MyBase.New()

        ' Hooks the inner Windows Forms ComboBox's DrawItem event so that OnDrawItem paints the
        ' item itself.
        AddHandler Me.ComboBox.DrawItem, New System.Windows.Forms.DrawItemEventHandler(AddressOf Me.OnDrawItem)
    End Sub

    Protected Sub OnDrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs)
        ' A negative index means there is no item to paint, and returning here keeps Items from
        ' being read at -1.
        If e.Index < 0 Then
            Return
        End If

        Dim state As DrawItemState = e.State
        Dim backColor, foreColor As Color
        Dim img As Image
        Dim alignmentRect As Rectangle

        ' Only the edit portion (the ComboBoxEdit flag) is custom-painted, and only when it holds
        ' a KryptonListItem; other items get no drawing from this handler.
        If (state And DrawItemState.ComboBoxEdit) = DrawItemState.ComboBoxEdit _
                            AndAlso TypeOf (Me.Items(e.Index)) Is ComponentFactory.Krypton.Toolkit.KryptonListItem Then
            'Draw background
            e.DrawBackground()

            'Figure out fore/back colour depending on whether this item has selection or not.
            foreColor = Me.ComboBox.ForeColor
            ' When the item is selected, the system highlight colors replace the control's own
            ' text and background colors.
            If (state And DrawItemState.Selected) = DrawItemState.Selected Then
                foreColor = SystemColors.HighlightText
            End If

            backColor = Me.ComboBox.BackColor
            If (state And DrawItemState.Selected) = DrawItemState.Selected Then
                backColor = SystemColors.Highlight
            End If

            img = DirectCast(Me.Items(e.Index), ComponentFactory.Krypton.Toolkit.KryptonListItem).Image
            If Not IsNothing(img) Then
                ' With an image, the text starts 32 pixels right of the bounds, so X=2 and
                ' Width=100 give a text rectangle at X=34 that is 68 wide.
                alignmentRect = New Rectangle(New System.Drawing.Point(e.Bounds.X + 32, e.Bounds.Y), New System.Drawing.Size(e.Bounds.Width - 32, e.Bounds.Height))
            Else
                alignmentRect = New Rectangle(New System.Drawing.Point(e.Bounds.X, e.Bounds.Y), New System.Drawing.Size(e.Bounds.Width, e.Bounds.Height))
            End If

            'Draw detail string
            If e.Index >= 0 Then
                ' The rendering hint comes from the palette's normal-state short-text setting, so
                ' the text smoothing follows the Krypton palette.
                e.Graphics.TextRenderingHint = CommonHelper.PaletteTextHintToRenderingHint(Me.StateNormal.ComboBox.PaletteContent.GetContentShortTextHint(PaletteState.Normal))
                ' Draws the combo's current Text, not the item's own text, with the colors chosen
                ' above.
                TextRenderer.DrawText(e.Graphics, Me.ComboBox.Text, Me.ComboBox.Font, alignmentRect, foreColor, backColor, TextFormatFlags.NoPadding Or TextFormatFlags.TextBoxControl)

                ' Draw image
                If Not img Is Nothing Then
                    ' The image sits in a fixed 29-by-16 box at (3,3), whose right edge at 32
                    ' matches the text offset.
                    e.Graphics.DrawImage(img, New Rectangle(3, 3, 29, 16))
                End If
            End If

        End If
    End Sub


End Class
