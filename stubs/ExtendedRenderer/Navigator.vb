' Stand-in for the AC extended renderer library (AC.ExtendedRenderer), which no package registry serves here.
' Written from the project's callers: tab controls and an owner-drawn button bar (OutlookBar) for the navigator.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace AC.ExtendedRenderer.Navigator

    ''' <summary>Drawing style of the OutlookBar; the stand-in draws all of them the same way.</summary>
    Public Enum Renderer
        Plain = 0
        Flat = 1
        Gradient = 2
    End Enum

    ''' <summary>A plain TabControl.</summary>
    Public Class KryptonTabControl
        Inherits TabControl

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property DrawBorder As Boolean = True
    End Class

    ''' <summary>A plain TabControl whose pages the program switches by SelectedIndex / SelectedTab.</summary>
    Public Class KryptonEmptyTabControl
        Inherits KryptonTabControl

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    ''' <summary>One button of an OutlookBar. ToString gives its Text.</summary>
    Public Class OutlookBarButton
        Private _selected As Boolean
        Private _text As String = String.Empty
        Private _image As Icon

        Friend Owner As OutlookBar

        Public Sub New()
        End Sub

        Public Sub New(text As String, image As Icon)
            _text = If(text, String.Empty)
            _image = image
        End Sub

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, String.Empty)
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property

        Public Property Image As Icon
            Get
                Return _image
            End Get
            Set(value As Icon)
                _image = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property

        ''' <summary>Selecting a button that sits in a bar makes it the bar's selected button.</summary>
        Public Property Selected As Boolean
            Get
                Return _selected
            End Get
            Set(value As Boolean)
                If value AndAlso Owner IsNot Nothing Then
                    Owner.SelectButton(Me)
                Else
                    _selected = value
                    If Owner IsNot Nothing Then Owner.Invalidate()
                End If
            End Set
        End Property

        Friend Sub SetSelected(value As Boolean)
            _selected = value
        End Sub

        ''' <summary>Names of the tab pages that go with this button (callers look pages up by these keys).</summary>
        Public Property BuddyPage1 As String
        Public Property BuddyPage2 As String
        Public Property Tag1 As Object
        Public Property Tag2 As Object
        Public Property Visible As Boolean = True

        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class

    ''' <summary>The buttons of an OutlookBar, in display order.</summary>
    Public Class OutlookBarButtonCollection
        Inherits Collection(Of OutlookBarButton)

        Private ReadOnly _owner As OutlookBar

        Friend Sub New(owner As OutlookBar)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As OutlookBarButton)
            If item Is Nothing Then Throw New ArgumentNullException(NameOf(item))
            item.Owner = _owner
            MyBase.InsertItem(index, item)
            If item.Selected Then _owner.SelectButton(item, False) Else _owner.LayoutButtons()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            _owner.LayoutButtons()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As OutlookBarButton)
            Me(index).Owner = Nothing
            item.Owner = _owner
            MyBase.SetItem(index, item)
            _owner.LayoutButtons()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each b As OutlookBarButton In Me
                b.Owner = Nothing
            Next
            MyBase.ClearItems()
            _owner.LayoutButtons()
        End Sub
    End Class

    ''' <summary>
    ''' A vertical stack of buttons, one of them selected. Clicking a button selects it and raises SelectionChanged.
    ''' </summary>
    Public Class OutlookBar
        Inherits Control

        Private ReadOnly _buttons As OutlookBarButtonCollection
        Private _selectedButton As OutlookBarButton
        Private _hoverIndex As Integer = -1

        Public Event SelectionChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw, True)
            _buttons = New OutlookBarButtonCollection(Me)
        End Sub

        Public ReadOnly Property Buttons As OutlookBarButtonCollection
            Get
                Return _buttons
            End Get
        End Property

        Public ReadOnly Property SelectedButton As OutlookBarButton
            Get
                Return _selectedButton
            End Get
        End Property

        Public Property ButtonHeight As Integer = 35
        Public Property ButtonColorHoveringTop As Color = SystemColors.ControlLight
        Public Property ButtonColorHoveringBottom As Color = SystemColors.ControlLight
        Public Property ButtonColorPassiveTop As Color = SystemColors.Control
        Public Property ButtonColorPassiveBottom As Color = SystemColors.Control
        Public Property ButtonColorSelectedTop As Color = SystemColors.ControlDark
        Public Property ButtonColorSelectedBottom As Color = SystemColors.ControlDark
        Public Property ButtonColorSelectedAndHoveringTop As Color = SystemColors.ControlDark
        Public Property ButtonColorSelectedAndHoveringBottom As Color = SystemColors.ControlDark
        Public Property ForeColorSelected As Color = SystemColors.ControlText
        Public Property OutlookBarLineColor As Color = SystemColors.ControlDark
        Public Property DrawBorders As Boolean = True
        Public Property RemoveTopBorder As Boolean
        Public Property Renderer As Renderer = Renderer.Plain

        Friend Sub SelectButton(button As OutlookBarButton, Optional raise As Boolean = True)
            For Each b As OutlookBarButton In _buttons
                b.SetSelected(b Is button)
            Next
            Dim changed As Boolean = _selectedButton IsNot button
            _selectedButton = button
            LayoutButtons()
            If changed AndAlso raise Then OnSelectionChanged(EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnSelectionChanged(e As EventArgs)
            RaiseEvent SelectionChanged(Me, e)
        End Sub

        Friend Sub LayoutButtons()
            Invalidate()
        End Sub

        ''' <summary>Index of the button at a point, or -1.</summary>
        Public Function HitTest(p As Point) As Integer
            Dim top As Integer = If(RemoveTopBorder, 0, 1)
            Dim y As Integer = top
            For i As Integer = 0 To _buttons.Count - 1
                If Not _buttons(i).Visible Then Continue For
                If p.Y >= y AndAlso p.Y < y + ButtonHeight Then Return i
                y += ButtonHeight
            Next
            Return -1
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim i As Integer = HitTest(e.Location)
            If i <> _hoverIndex Then
                _hoverIndex = i
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            _hoverIndex = -1
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim i As Integer = HitTest(e.Location)
            If i >= 0 Then SelectButton(_buttons(i))
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim y As Integer = If(RemoveTopBorder, 0, 1)
            For i As Integer = 0 To _buttons.Count - 1
                Dim b As OutlookBarButton = _buttons(i)
                If Not b.Visible Then Continue For
                Dim r As New Rectangle(0, y, Width, ButtonHeight)
                Dim hover As Boolean = (i = _hoverIndex)
                Dim top, bottom As Color
                If b.Selected Then
                    top = If(hover, ButtonColorSelectedAndHoveringTop, ButtonColorSelectedTop)
                    bottom = If(hover, ButtonColorSelectedAndHoveringBottom, ButtonColorSelectedBottom)
                ElseIf hover Then
                    top = ButtonColorHoveringTop : bottom = ButtonColorHoveringBottom
                Else
                    top = ButtonColorPassiveTop : bottom = ButtonColorPassiveBottom
                End If
                If r.Width > 0 AndAlso r.Height > 0 Then
                    Using br As New Drawing2D.LinearGradientBrush(r, top, bottom, Drawing2D.LinearGradientMode.Vertical)
                        g.FillRectangle(br, r)
                    End Using
                End If
                Dim textLeft As Integer = 4
                If b.Image IsNot Nothing Then
                    Dim s As Integer = Math.Min(24, ButtonHeight - 4)
                    g.DrawIcon(b.Image, New Rectangle(4, y + (ButtonHeight - s) \ 2, s, s))
                    textLeft = s + 8
                End If
                Using tb As New SolidBrush(If(b.Selected, ForeColorSelected, ForeColor)),
                      sf As New StringFormat() With {.LineAlignment = StringAlignment.Center}
                    g.DrawString(b.Text, Font, tb, New RectangleF(textLeft, y, Math.Max(0, Width - textLeft), ButtonHeight), sf)
                End Using
                Using p As New Pen(OutlookBarLineColor)
                    g.DrawLine(p, 0, y + ButtonHeight - 1, Width, y + ButtonHeight - 1)
                End Using
                y += ButtonHeight
            Next
            If DrawBorders Then
                Using p As New Pen(OutlookBarLineColor)
                    If Not RemoveTopBorder Then g.DrawLine(p, 0, 0, Width, 0)
                    g.DrawLine(p, 0, 0, 0, Height)
                    g.DrawLine(p, Width - 1, 0, Width - 1, Height)
                    g.DrawLine(p, 0, Height - 1, Width, Height - 1)
                End Using
            End If
        End Sub
    End Class

End Namespace
