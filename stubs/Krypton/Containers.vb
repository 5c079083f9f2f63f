' Stand-in for ComponentFactory.Krypton.Toolkit (the library is not served here), written from the project's callers.
' This file: the form, the panels and the containers with an inner .Panel (group, group box, header group, split
' container), the header and its button specs.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Linq

Namespace ComponentFactory.Krypton.Toolkit

#Region "Form and panels"

    Public Class KryptonForm
        Inherits Form

        Public Sub New()
            StateCommon = New PaletteFormRedirect(Me)
            StateActive = New PaletteFormRedirect()
            StateInactive = New PaletteFormRedirect()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteFormRedirect
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateActive As PaletteFormRedirect
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateInactive As PaletteFormRedirect

        Public Property AllowFormChrome As Boolean = True
        Public Property AllowStatusStripMerge As Boolean = True
        Public Property TextExtra As String = String.Empty
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            StateCommon = New PaletteBack(Me)
            StateNormal = New PaletteBack(Me)
            StateDisabled = New PaletteBack()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteBack
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteBack
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteBack

        Public Property PanelBackStyle As PaletteBackStyle = PaletteBackStyle.PanelClient
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The inner panel of a group, group box or header group.</summary>
    <ToolboxItem(False)>
    Public Class KryptonGroupPanel
        Inherits KryptonPanel

        Public Sub New(owner As Control)
            Me.Owner = owner
            Dock = DockStyle.Fill
        End Sub

        <Browsable(False)>
        Public ReadOnly Property Owner As Control
    End Class

    ''' <summary>The two panels of a split container.</summary>
    <ToolboxItem(False)>
    Public Class KryptonSplitterPanel
        Inherits KryptonPanel

        Public Sub New(owner As KryptonSplitContainer)
            Me.Owner = owner
            Dock = DockStyle.Fill
        End Sub

        <Browsable(False)>
        Public ReadOnly Property Owner As KryptonSplitContainer
    End Class

    ''' <summary>A container whose Controls.Add hands the control on to its inner panel.</summary>
    Friend Interface IPanelOwner
        Function RedirectTarget() As Control
    End Interface

    Friend Class RedirectControlCollection
        Inherits Control.ControlCollection

        Private ReadOnly _owner As IPanelOwner

        Public Sub New(owner As Control)
            MyBase.New(owner)
            _owner = DirectCast(owner, IPanelOwner)
        End Sub

        Public Overrides Sub Add(value As Control)
            Dim target = _owner.RedirectTarget()
            If target Is Nothing OrElse value Is target OrElse value Is Nothing Then
                MyBase.Add(value)
            Else
                target.Controls.Add(value)
            End If
        End Sub
    End Class

#End Region

#Region "Group and group box"

    ''' <summary>A bordered container; its content goes into .Panel.</summary>
    Public Class KryptonGroup
        Inherits Control
        Implements ISupportInitialize, IPanelOwner

        Private ReadOnly _panel As KryptonGroupPanel

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            SetStyle(ControlStyles.Selectable, False)
            StateCommon = New PaletteDouble(Me)
            StateNormal = New PaletteDouble(Me)
            StateDisabled = New PaletteDouble()
            _panel = New KryptonGroupPanel(Me)
            Controls.Add(_panel)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Panel As KryptonGroupPanel
            Get
                Return _panel
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteDouble
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteDouble
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteDouble

        Public Property GroupBackStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
        Public Property GroupBorderStyle As PaletteBorderStyle = PaletteBorderStyle.ControlClient
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase

        <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
        Public Overrides Property AutoSize As Boolean
            Get
                Return MyBase.AutoSize
            End Get
            Set(value As Boolean)
                MyBase.AutoSize = value
            End Set
        End Property

        Public Property AutoSizeMode As AutoSizeMode
            Get
                Return GetAutoSizeMode()
            End Get
            Set(value As AutoSizeMode)
                SetAutoSizeMode(value)
            End Set
        End Property

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(150, 150)
            End Get
        End Property

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r = ClientRectangle
                Dim p = StyleHelper.BorderPadding(StateCommon.Border)
                Return New Rectangle(r.X + p.Left, r.Y + p.Top, Math.Max(0, r.Width - p.Horizontal), Math.Max(0, r.Height - p.Vertical))
            End Get
        End Property

        Protected Overrides Function CreateControlsInstance() As ControlCollection
            Return New RedirectControlCollection(Me)
        End Function

        Private Function RedirectTarget() As Control Implements IPanelOwner.RedirectTarget
            Return _panel
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            StyleHelper.DrawBorder(e.Graphics, ClientRectangle, StateCommon.Border)
        End Sub

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A group box whose content goes into .Panel; Values.Heading is its caption (Text).</summary>
    Public Class KryptonGroupBox
        Inherits GroupBox
        Implements ISupportInitialize, IPanelOwner

        Private ReadOnly _panel As KryptonGroupPanel

        Public Sub New()
            StateCommon = New PaletteGroupBoxRedirect(Me)
            StateNormal = New PaletteGroupBoxRedirect(Me)
            StateDisabled = New PaletteGroupBoxRedirect()
            Values = New HeaderValues(Function() Text, Sub(v) Text = v, Nothing)
            _panel = New KryptonGroupPanel(Me)
            Controls.Add(_panel)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Panel As KryptonGroupPanel
            Get
                Return _panel
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Values As HeaderValues
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteGroupBoxRedirect
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteGroupBoxRedirect
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteGroupBoxRedirect

        Public Property CaptionStyle As LabelStyle = LabelStyle.GroupBoxCaption
        Public Property CaptionOverlap As Double = 0.5
        Public Property CaptionVisible As Boolean = True
        Public Property GroupBackStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
        Public Property GroupBorderStyle As PaletteBorderStyle = PaletteBorderStyle.ControlClient
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase

        Protected Overrides Function CreateControlsInstance() As ControlCollection
            Return New RedirectControlCollection(Me)
        End Function

        Private Function RedirectTarget() As Control Implements IPanelOwner.RedirectTarget
            Return _panel
        End Function

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

#End Region

#Region "Header, header group, button specs"

    ''' <summary>A small button drawn on a header; Click is raised when it is pressed or PerformClick is called.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public Class ButtonSpec
        Inherits Component

        Private _type As PaletteButtonSpecStyle = PaletteButtonSpecStyle.Generic
        Private _visible As Boolean = True
        Private _edge As PaletteRelativeEdgeAlign = PaletteRelativeEdgeAlign.Inherit
        Private _image As Image
        Private _text As String = String.Empty
        Friend Owner As Control

        Public Event Click As EventHandler

        Public Property Type As PaletteButtonSpecStyle
            Get
                Return _type
            End Get
            Set(value As PaletteButtonSpecStyle)
                _type = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Public Property Edge As PaletteRelativeEdgeAlign
            Get
                Return _edge
            End Get
            Set(value As PaletteRelativeEdgeAlign)
                _edge = value
                Changed()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                Changed()
            End Set
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, String.Empty)
                Changed()
            End Set
        End Property

        Public Property Enabled As Boolean = True
        Public Property ExtraText As String = String.Empty
        Public Property UniqueName As String = Guid.NewGuid().ToString("N")
        Public Property ToolTipTitle As String = String.Empty
        Public Property ToolTipBody As String = String.Empty
        Public Property Tag As Object

        Public Sub PerformClick()
            OnClick(EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Private Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    Public Class ButtonSpecAny
        Inherits ButtonSpec
    End Class

    Public Class ButtonSpecHeaderGroup
        Inherits ButtonSpec
    End Class

    Public Class ButtonSpecCollection(Of T As ButtonSpec)
        Inherits Collection(Of T)

        Private ReadOnly _owner As Control

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Sub AddRange(specs As T())
            If specs Is Nothing Then Return
            For Each s In specs
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            If item IsNot Nothing Then item.Owner = _owner
            _owner.Invalidate()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item)
            If item IsNot Nothing Then item.Owner = _owner
            _owner.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            _owner.Invalidate()
        End Sub
    End Class

    ''' <summary>A header bar: heading, description and image, with button specs at its far end.</summary>
    Public Class KryptonHeader
        Inherits Control
        Implements ISupportInitialize

        Private _orientation As VisualOrientation = VisualOrientation.Top
        Private ReadOnly _specRects As New List(Of KeyValuePair(Of ButtonSpec, Rectangle))
        Friend SpecSource As Func(Of IEnumerable(Of ButtonSpec))

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            SetStyle(ControlStyles.Selectable, False)
            StateCommon = New PaletteTriple(Me)
            StateNormal = New PaletteTriple(Me)
            StateDisabled = New PaletteTriple()
            StateNormal.Border.DrawBorders = PaletteDrawBorders.All
            Values = New HeaderValues(AddressOf Invalidate)
            ButtonSpecs = New ButtonSpecCollection(Of ButtonSpecAny)(Me)
            AutoSize = True
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Values As HeaderValues
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ButtonSpecs As ButtonSpecCollection(Of ButtonSpecAny)
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteTriple

        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase

        Public Property Orientation As VisualOrientation
            Get
                Return _orientation
            End Get
            Set(value As VisualOrientation)
                _orientation = value
                If Parent IsNot Nothing Then Parent.PerformLayout()
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property IsVertical As Boolean
            Get
                Return _orientation = VisualOrientation.Left OrElse _orientation = VisualOrientation.Right
            End Get
        End Property

        <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
        Public Overrides Property AutoSize As Boolean
            Get
                Return MyBase.AutoSize
            End Get
            Set(value As Boolean)
                MyBase.AutoSize = value
            End Set
        End Property

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(150, 30)
            End Get
        End Property

        Private ReadOnly Property Thickness As Integer
            Get
                Dim h = Font.Height + 12
                If Values.Image IsNot Nothing Then h = Math.Max(h, Values.Image.Height + 8)
                Return Math.Max(h, 26)
            End Get
        End Property

        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            If IsVertical Then Return New Size(Thickness, Height)
            Return New Size(Width, Thickness)
        End Function

        Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
            If AutoSize Then
                If IsVertical Then width = Thickness Else height = Thickness
            End If
            MyBase.SetBoundsCore(x, y, width, height, specified)
        End Sub

        Private Function VisibleSpecs() As List(Of ButtonSpec)
            Dim source As IEnumerable(Of ButtonSpec) = If(SpecSource IsNot Nothing, SpecSource(), ButtonSpecs)
            Dim list As New List(Of ButtonSpec)
            For Each s In source
                If s IsNot Nothing AndAlso s.Visible Then list.Add(s)
            Next
            Return list
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim r = ClientRectangle
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            Dim top = If(StateCommon.Back.Color1.IsEmpty, SystemColors.ControlLightLight, StateCommon.Back.Color1)
            Using b As New LinearGradientBrush(r, top, SystemColors.Control, If(IsVertical, LinearGradientMode.Horizontal, LinearGradientMode.Vertical))
                g.FillRectangle(b, r)
            End Using
            Dim border As PaletteBorder = StateNormal.Border
            If StateCommon.Border.DrawBorders <> PaletteDrawBorders.All Then border = StateCommon.Border
            StyleHelper.DrawBorder(g, r, border)

            ' Button specs: at the far end, or the near end when their Edge says so.
            _specRects.Clear()
            Const specSize As Integer = 20
            Dim nearPos = 4, farPos = If(IsVertical, r.Height, r.Width) - 4
            For Each s In VisibleSpecs()
                Dim pos As Integer
                If s.Edge = PaletteRelativeEdgeAlign.Near Then
                    pos = nearPos : nearPos += specSize + 2
                Else
                    farPos -= specSize : pos = farPos : farPos -= 2
                End If
                Dim rect = If(IsVertical, New Rectangle((r.Width - specSize) \ 2, pos, specSize, specSize), New Rectangle(pos, (r.Height - specSize) \ 2, specSize, specSize))
                _specRects.Add(New KeyValuePair(Of ButtonSpec, Rectangle)(s, rect))
                DrawSpec(g, s, rect)
            Next

            ' Image and texts between the button specs.
            Dim textColor = If(StateCommon.Content.ShortText.Color1.IsEmpty, ForeColor, StateCommon.Content.ShortText.Color1)
            Dim text = Values.Heading
            If Not String.IsNullOrEmpty(Values.Description) Then text &= "  " & Values.Description
            If IsVertical Then
                Dim area = New Rectangle(0, nearPos, r.Width, Math.Max(0, farPos - nearPos))
                Using sf As New StringFormat(StringFormatFlags.DirectionVertical Or StringFormatFlags.NoWrap)
                    sf.Trimming = StringTrimming.EllipsisCharacter
                    Using tb As New SolidBrush(textColor), f As New Font(Font, FontStyle.Bold)
                        g.DrawString(text, f, tb, area, sf)
                    End Using
                End Using
            Else
                Dim x = nearPos + 2
                If Values.Image IsNot Nothing Then
                    g.DrawImage(Values.Image, x, (r.Height - Values.Image.Height) \ 2, Values.Image.Width, Values.Image.Height)
                    x += Values.Image.Width + 4
                End If
                Dim area = New Rectangle(x, 0, Math.Max(0, farPos - x), r.Height)
                Using f As New Font(Font, FontStyle.Bold)
                    TextRenderer.DrawText(g, text, f, area, textColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine)
                End Using
            End If
        End Sub

        Private Sub DrawSpec(g As Graphics, s As ButtonSpec, rect As Rectangle)
            If s.Image IsNot Nothing Then
                g.DrawImage(s.Image, rect.X + (rect.Width - s.Image.Width) \ 2, rect.Y + (rect.Height - s.Image.Height) \ 2, s.Image.Width, s.Image.Height)
                Return
            End If
            Dim c = New Point(rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2)
            Dim pts As Point() = Nothing
            Select Case s.Type
                Case PaletteButtonSpecStyle.ArrowLeft, PaletteButtonSpecStyle.Previous
                    pts = {New Point(c.X - 3, c.Y), New Point(c.X + 2, c.Y - 5), New Point(c.X + 2, c.Y + 5)}
                Case PaletteButtonSpecStyle.ArrowRight, PaletteButtonSpecStyle.Next
                    pts = {New Point(c.X + 3, c.Y), New Point(c.X - 2, c.Y - 5), New Point(c.X - 2, c.Y + 5)}
                Case PaletteButtonSpecStyle.ArrowUp
                    pts = {New Point(c.X, c.Y - 3), New Point(c.X - 5, c.Y + 2), New Point(c.X + 5, c.Y + 2)}
                Case PaletteButtonSpecStyle.ArrowDown, PaletteButtonSpecStyle.DropDown, PaletteButtonSpecStyle.Context
                    pts = {New Point(c.X, c.Y + 3), New Point(c.X - 5, c.Y - 2), New Point(c.X + 5, c.Y - 2)}
            End Select
            Using b As New SolidBrush(If(s.Enabled, SystemColors.ControlText, SystemColors.GrayText))
                If pts IsNot Nothing Then
                    g.FillPolygon(b, pts)
                ElseIf s.Type = PaletteButtonSpecStyle.Close Then
                    Using p As New Pen(b.Color, 2)
                        g.DrawLine(p, c.X - 4, c.Y - 4, c.X + 4, c.Y + 4)
                        g.DrawLine(p, c.X - 4, c.Y + 4, c.X + 4, c.Y - 4)
                    End Using
                ElseIf Not String.IsNullOrEmpty(s.Text) Then
                    TextRenderer.DrawText(g, s.Text, Font, rect, b.Color, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                Else
                    g.FillEllipse(b, c.X - 3, c.Y - 3, 6, 6)
                End If
            End Using
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Button <> MouseButtons.Left Then Return
            For Each pair In _specRects.ToArray()
                If pair.Value.Contains(e.Location) AndAlso pair.Key.Enabled Then
                    pair.Key.PerformClick()
                    Return
                End If
            Next
        End Sub

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A container with a primary header on top, a secondary header below and the content in .Panel.</summary>
    Public Class KryptonHeaderGroup
        Inherits Control
        Implements ISupportInitialize, IPanelOwner

        Private ReadOnly _panel As KryptonGroupPanel
        Private ReadOnly _primary As KryptonHeader
        Private ReadOnly _secondary As KryptonHeader
        Private _collapsed As Boolean
        Private _expandedHeight As Integer

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            SetStyle(ControlStyles.Selectable, False)
            StateCommon = New PaletteDouble(Me)
            StateNormal = New PaletteDouble(Me)
            StateDisabled = New PaletteDouble()
            ButtonSpecs = New ButtonSpecCollection(Of ButtonSpecHeaderGroup)(Me)
            _panel = New KryptonGroupPanel(Me)
            _primary = New KryptonHeader() With {.Dock = DockStyle.Top}
            _primary.SpecSource = Function() ButtonSpecs.Cast(Of ButtonSpec)()
            _secondary = New KryptonHeader() With {.Dock = DockStyle.Bottom}
            _secondary.SpecSource = Function() Enumerable.Empty(Of ButtonSpec)()
            ' Docking works from the last child to the first: the headers take their edges, the panel the rest.
            Controls.Add(_panel)
            Controls.Add(_secondary)
            Controls.Add(_primary)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Panel As KryptonGroupPanel
            Get
                Return _panel
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ValuesPrimary As HeaderValues
            Get
                Return _primary.Values
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ValuesSecondary As HeaderValues
            Get
                Return _secondary.Values
            End Get
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ButtonSpecs As ButtonSpecCollection(Of ButtonSpecHeaderGroup)
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteDouble
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteDouble
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteDouble

        Public Property GroupBackStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
        Public Property GroupBorderStyle As PaletteBorderStyle = PaletteBorderStyle.ControlClient
        Public Property AutoCollapseArrow As Boolean = True
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase

        Public Property HeaderVisiblePrimary As Boolean
            Get
                Return _primary.Visible
            End Get
            Set(value As Boolean)
                _primary.Visible = value
            End Set
        End Property

        Public Property HeaderVisibleSecondary As Boolean
            Get
                Return _secondary.Visible
            End Get
            Set(value As Boolean)
                _secondary.Visible = value
            End Set
        End Property

        ''' <summary>A collapsed group shows its primary header only.</summary>
        Public Property Collapsed As Boolean
            Get
                Return _collapsed
            End Get
            Set(value As Boolean)
                If _collapsed = value Then Return
                _collapsed = value
                If value Then
                    _expandedHeight = Height
                    _panel.Visible = False
                    _secondary.Visible = False
                    Height = _primary.Height
                Else
                    _panel.Visible = True
                    If _expandedHeight > 0 Then Height = _expandedHeight
                End If
                RaiseEvent CollapsedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Event CollapsedChanged As EventHandler

        <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
        Public Overrides Property AutoSize As Boolean
            Get
                Return MyBase.AutoSize
            End Get
            Set(value As Boolean)
                MyBase.AutoSize = value
            End Set
        End Property

        Public Property AutoSizeMode As AutoSizeMode
            Get
                Return GetAutoSizeMode()
            End Get
            Set(value As AutoSizeMode)
                SetAutoSizeMode(value)
            End Set
        End Property

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(200, 200)
            End Get
        End Property

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r = ClientRectangle
                Dim p = StyleHelper.BorderPadding(StateCommon.Border)
                Return New Rectangle(r.X + p.Left, r.Y + p.Top, Math.Max(0, r.Width - p.Horizontal), Math.Max(0, r.Height - p.Vertical))
            End Get
        End Property

        Protected Overrides Function CreateControlsInstance() As ControlCollection
            Return New RedirectControlCollection(Me)
        End Function

        Private Function RedirectTarget() As Control Implements IPanelOwner.RedirectTarget
            ' Nothing while the constructor adds the group's own parts.
            If _primary Is Nothing OrElse _primary.Parent Is Nothing Then Return Nothing
            Return _panel
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            StyleHelper.DrawBorder(e.Graphics, ClientRectangle, StateCommon.Border)
        End Sub

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

#End Region

#Region "Split container"

    ''' <summary>A split container (a Windows Forms SplitContainer inside) whose Panel1 and Panel2 are Krypton panels.</summary>
    Public Class KryptonSplitContainer
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _inner As SplitContainer
        Private _pendingDistance As Integer = -1
        Private _splitterWidth As Integer = 5

        Public Event SplitterMoved As SplitterEventHandler
        Public Event SplitterMoving As SplitterCancelEventHandler

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            _inner = New SplitContainer() With {.Dock = DockStyle.Fill}
            Panel1 = New KryptonSplitterPanel(Me)
            Panel2 = New KryptonSplitterPanel(Me)
            _inner.Panel1.Controls.Add(Panel1)
            _inner.Panel2.Controls.Add(Panel2)
            Controls.Add(_inner)
            StateCommon = New PaletteBack(Me)
            AddHandler _inner.SplitterMoved, Sub(s, e) RaiseEvent SplitterMoved(Me, e)
            AddHandler _inner.SplitterMoving, Sub(s, e) RaiseEvent SplitterMoving(Me, e)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Panel1 As KryptonSplitterPanel
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Panel2 As KryptonSplitterPanel
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteBack

        Public Property ContainerBackStyle As PaletteBackStyle = PaletteBackStyle.PanelClient
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(150, 100)
            End Get
        End Property

        Public Property SplitterDistance As Integer
            Get
                If _pendingDistance >= 0 Then Return _pendingDistance
                Return _inner.SplitterDistance
            End Get
            Set(value As Integer)
                _pendingDistance = Math.Max(0, value)
                ApplyDistance()
            End Set
        End Property

        ''' <summary>The width asked for; the inner splitter is at least one pixel wide.</summary>
        Public Property SplitterWidth As Integer
            Get
                Return _splitterWidth
            End Get
            Set(value As Integer)
                _splitterWidth = Math.Max(0, value)
                _inner.SplitterWidth = Math.Max(1, value)
                ApplyDistance()
            End Set
        End Property

        Public Property FixedPanel As FixedPanel
            Get
                Return _inner.FixedPanel
            End Get
            Set(value As FixedPanel)
                _inner.FixedPanel = value
            End Set
        End Property

        Public Property Orientation As Orientation
            Get
                Return _inner.Orientation
            End Get
            Set(value As Orientation)
                _inner.Orientation = value
                ApplyDistance()
            End Set
        End Property

        Public Property IsSplitterFixed As Boolean
            Get
                Return _inner.IsSplitterFixed
            End Get
            Set(value As Boolean)
                _inner.IsSplitterFixed = value
            End Set
        End Property

        Public Property SplitterIncrement As Integer
            Get
                Return _inner.SplitterIncrement
            End Get
            Set(value As Integer)
                _inner.SplitterIncrement = value
            End Set
        End Property

        Public Property Panel1Collapsed As Boolean
            Get
                Return _inner.Panel1Collapsed
            End Get
            Set(value As Boolean)
                _inner.Panel1Collapsed = value
            End Set
        End Property

        Public Property Panel2Collapsed As Boolean
            Get
                Return _inner.Panel2Collapsed
            End Get
            Set(value As Boolean)
                _inner.Panel2Collapsed = value
            End Set
        End Property

        Public Property Panel1MinSize As Integer
            Get
                Return _inner.Panel1MinSize
            End Get
            Set(value As Integer)
                _inner.Panel1MinSize = value
            End Set
        End Property

        Public Property Panel2MinSize As Integer
            Get
                Return _inner.Panel2MinSize
            End Get
            Set(value As Integer)
                _inner.Panel2MinSize = value
            End Set
        End Property

        Private Sub ApplyDistance()
            If _pendingDistance < 0 Then Return
            If _inner.Size <> ClientSize Then _inner.Size = ClientSize
            Dim length = If(_inner.Orientation = Orientation.Vertical, _inner.Width, _inner.Height)
            If _pendingDistance < _inner.Panel1MinSize Then _inner.Panel1MinSize = _pendingDistance
            If _pendingDistance + _inner.SplitterWidth > length - _inner.Panel2MinSize Then Return
            Try
                _inner.SplitterDistance = _pendingDistance
                _pendingDistance = -1
            Catch ex As ArgumentException
                ' Not yet room for it: tried again at the next layout.
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            ApplyDistance()
        End Sub

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
            ApplyDistance()
        End Sub
    End Class

#End Region

End Namespace
