' Stand-in for ComponentFactory.Krypton.Toolkit (the library is not served here), written from the project's callers.
' This file: the style enums, the plain style objects (StateCommon, StateNormal, ...) and the palettes.
Imports System.ComponentModel
Imports System.Drawing.Text
Imports System.Globalization

Namespace ComponentFactory.Krypton.Toolkit

#Region "Enums"

    <Flags>
    Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
        TopBottom = Top Or Bottom
        LeftRight = Left Or Right
        TopLeft = Top Or Left
        TopRight = Top Or Right
        BottomLeft = Bottom Or Left
        BottomRight = Bottom Or Right
        All = Top Or Bottom Or Left Or Right
        Inherit = 16
    End Enum

    ''' <summary>The plain styles come first; the styles that change the font (bold, italic, title) stand apart.</summary>
    Public Enum LabelStyle
        NormalControl = 0
        NormalPanel = 1
        AlternateControl = 2
        AlternatePanel = 3
        GroupBoxPanel = 4
        GroupBoxCaption = 5
        Custom1 = 6
        BoldControl = 10
        BoldPanel = 11
        ItalicControl = 12
        ItalicPanel = 13
        TitleControl = 14
        TitlePanel = 15
    End Enum

    Public Enum PaletteBackStyle
        PanelClient
        PanelAlternate
        ControlClient
        ControlAlternate
        InputControlStandalone
        ButtonStandalone
        ButtonLowProfile
        HeaderPrimary
        HeaderSecondary
        HeaderCustom1
        GroupBackLowProfile
        GridBackgroundList
        GridBackgroundSheet
        GridBackgroundLowProfile
        SeparatorProfessionalSystem
        FormMain
    End Enum

    Public Enum PaletteBorderStyle
        ControlClient
        ControlAlternate
        InputControlStandalone
        ButtonStandalone
        ButtonLowProfile
        HeaderPrimary
        GroupBorderLowProfile
        SeparatorLowProfile
        FormMain
    End Enum

    Public Enum PaletteContentStyle
        LabelNormalControl
        LabelNormalPanel
        LabelBoldPanel
        LabelTitlePanel
        ButtonStandalone
        InputControlStandalone
        HeaderPrimary
        HeaderSecondary
    End Enum

    Public Enum PaletteState
        Normal
        Disabled
        Tracking
        Pressed
        CheckedNormal
        CheckedTracking
        CheckedPressed
    End Enum

    ''' <summary>The palette modes of the KryptonManager. Written and read as "Office 2010 - Blue" and the like.</summary>
    <TypeConverter(GetType(PaletteModeConverter))>
    Public Enum PaletteModeManager
        ProfessionalSystem
        ProfessionalOffice2003
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2010Blue
        Office2010Silver
        Office2010Black
        SparkleBlue
        SparkleOrange
        SparklePurple
        Custom
    End Enum

    Public Enum PaletteMode
        [Global] = 0
        ProfessionalSystem
        ProfessionalOffice2003
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2010Blue
        Office2010Silver
        Office2010Black
        SparkleBlue
        SparkleOrange
        SparklePurple
        Custom
    End Enum

    Public Enum PaletteImageStyle
        Inherit
        Stretch
        Tile
        TileFlipX
        TileFlipY
        TileFlipXY
        TopLeft
        TopMiddle
        TopRight
        CenterLeft
        CenterMiddle
        CenterRight
        BottomLeft
        BottomMiddle
        BottomRight
    End Enum

    Public Enum ButtonStyle
        Standalone
        Alternate
        LowProfile
        ListItem
        InputControl
        ButtonSpec
        Form
        Command
        Custom1
    End Enum

    Public Enum InputControlStyle
        Standalone
        Ribbon
        Custom1
    End Enum

    Public Enum PaletteButtonSpecStyle
        Generic
        Close
        Context
        [Next]
        Previous
        ArrowLeft
        ArrowRight
        ArrowUp
        ArrowDown
        DropDown
        PinVertical
        PinHorizontal
    End Enum

    Public Enum PaletteGraphicsHint
        Inherit
        None
        AntiAlias
    End Enum

    Public Enum PaletteTextHint
        Inherit
        AntiAlias
        AntiAliasGridFit
        ClearTypeGridFit
        SingleBitPerPixel
        SingleBitPerPixelGridFit
        SystemDefault
    End Enum

    Public Enum VisualOrientation
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum PaletteRelativeEdgeAlign
        Inherit
        Near
        Far
    End Enum

    Public Enum PaletteRelativeAlign
        Inherit
        Near
        Center
        Far
    End Enum

    Public Enum PaletteRectangleAlign
        Inherit
        Local
        Control
        Form
    End Enum

    Public Enum PaletteTrackBarSize
        Small
        Medium
        Large
    End Enum

    ''' <summary>Reads and writes PaletteModeManager as "Office 2010 - Blue"; plain member names are read too.</summary>
    Public Class PaletteModeConverter
        Inherits EnumConverter

        Private Shared ReadOnly Names As New Dictionary(Of PaletteModeManager, String) From {
            {PaletteModeManager.ProfessionalSystem, "Professional - System"},
            {PaletteModeManager.ProfessionalOffice2003, "Professional - Office 2003"},
            {PaletteModeManager.Office2007Blue, "Office 2007 - Blue"},
            {PaletteModeManager.Office2007Silver, "Office 2007 - Silver"},
            {PaletteModeManager.Office2007Black, "Office 2007 - Black"},
            {PaletteModeManager.Office2010Blue, "Office 2010 - Blue"},
            {PaletteModeManager.Office2010Silver, "Office 2010 - Silver"},
            {PaletteModeManager.Office2010Black, "Office 2010 - Black"},
            {PaletteModeManager.SparkleBlue, "Sparkle - Blue"},
            {PaletteModeManager.SparkleOrange, "Sparkle - Orange"},
            {PaletteModeManager.SparklePurple, "Sparkle - Purple"},
            {PaletteModeManager.Custom, "Custom"}}

        Public Sub New()
            MyBase.New(GetType(PaletteModeManager))
        End Sub

        Public Overrides Function ConvertFrom(context As ITypeDescriptorContext, culture As CultureInfo, value As Object) As Object
            Dim s = TryCast(value, String)
            If s IsNot Nothing Then
                Dim key = s.Replace(" ", "").Replace("-", "")
                For Each pair In Names
                    If String.Equals(pair.Value, s.Trim(), StringComparison.OrdinalIgnoreCase) OrElse
                       String.Equals(pair.Key.ToString(), key, StringComparison.OrdinalIgnoreCase) Then
                        Return pair.Key
                    End If
                Next
            End If
            Return MyBase.ConvertFrom(context, culture, value)
        End Function

        Public Overrides Function ConvertTo(context As ITypeDescriptorContext, culture As CultureInfo, value As Object, destinationType As Type) As Object
            If destinationType Is GetType(String) AndAlso TypeOf value Is PaletteModeManager Then
                Dim name As String = Nothing
                If Names.TryGetValue(DirectCast(value, PaletteModeManager), name) Then Return name
            End If
            Return MyBase.ConvertTo(context, culture, value, destinationType)
        End Function
    End Class

#End Region

#Region "Style objects"

    ' Each style object may hold the control it styles. Only StateCommon / StateNormal objects hold it;
    ' there a font, a text colour, a back colour or a back image is handed on to the control.

    Public Class PaletteBack
        Private ReadOnly _owner As Control
        Private _color1 As Color = Color.Empty
        Private _image As Image
        Private _imageStyle As PaletteImageStyle = PaletteImageStyle.Inherit

        Public Sub New()
        End Sub

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value
                If _owner IsNot Nothing Then
                    If value.IsEmpty Then _owner.ResetBackColor() Else _owner.BackColor = value
                End If
            End Set
        End Property

        Public Property Color2 As Color = Color.Empty
        Public Property ColorAngle As Single = -1
        Public Property GraphicsHint As PaletteGraphicsHint = PaletteGraphicsHint.Inherit
        Public Property ImageAlign As PaletteRectangleAlign = PaletteRectangleAlign.Inherit

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                If _owner IsNot Nothing Then
                    _owner.BackgroundImage = value
                    ApplyImageStyle()
                End If
            End Set
        End Property

        Public Property ImageStyle As PaletteImageStyle
            Get
                Return _imageStyle
            End Get
            Set(value As PaletteImageStyle)
                _imageStyle = value
                ApplyImageStyle()
            End Set
        End Property

        Private Sub ApplyImageStyle()
            If _owner Is Nothing Then Return
            Select Case _imageStyle
                Case PaletteImageStyle.Stretch : _owner.BackgroundImageLayout = ImageLayout.Stretch
                Case PaletteImageStyle.Tile, PaletteImageStyle.TileFlipX, PaletteImageStyle.TileFlipY, PaletteImageStyle.TileFlipXY
                    _owner.BackgroundImageLayout = ImageLayout.Tile
                Case PaletteImageStyle.Inherit, PaletteImageStyle.TopLeft : _owner.BackgroundImageLayout = ImageLayout.None
                Case Else : _owner.BackgroundImageLayout = ImageLayout.Center
            End Select
        End Sub
    End Class

    Public Class PaletteBorder
        Private ReadOnly _owner As Control
        Private _drawBorders As PaletteDrawBorders = PaletteDrawBorders.All
        Private _width As Integer = -1

        Public Sub New()
        End Sub

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Color1 As Color = Color.Empty
        Public Property Color2 As Color = Color.Empty
        Public Property GraphicsHint As PaletteGraphicsHint = PaletteGraphicsHint.Inherit
        Public Property Rounding As Integer = -1

        Public Property DrawBorders As PaletteDrawBorders
            Get
                Return _drawBorders
            End Get
            Set(value As PaletteDrawBorders)
                _drawBorders = value
                If _owner IsNot Nothing Then _owner.Invalidate()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                If _owner IsNot Nothing Then _owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class PaletteContentText
        Private ReadOnly _owner As Control
        Private _font As Font
        Private _color1 As Color = Color.Empty
        Private _textH As PaletteRelativeAlign = PaletteRelativeAlign.Inherit

        Public Sub New()
        End Sub

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                If _owner IsNot Nothing Then
                    If value Is Nothing Then _owner.ResetFont() Else _owner.Font = value
                End If
            End Set
        End Property

        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value
                If _owner IsNot Nothing Then
                    If value.IsEmpty Then _owner.ResetForeColor() Else _owner.ForeColor = value
                End If
            End Set
        End Property

        Public Property Color2 As Color = Color.Empty
        Public Property Hint As PaletteTextHint = PaletteTextHint.Inherit
        Public Property TextV As PaletteRelativeAlign = PaletteRelativeAlign.Inherit

        Public Property TextH As PaletteRelativeAlign
            Get
                Return _textH
            End Get
            Set(value As PaletteRelativeAlign)
                _textH = value
                StyleHelper.ApplyTextH(_owner, value)
            End Set
        End Property
    End Class

    Public Class PaletteContent
        Private ReadOnly _owner As Control
        Private _font As Font
        Private _color1 As Color = Color.Empty

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(owner As Control)
            _owner = owner
            ShortText = New PaletteContentText(owner)
            LongText = New PaletteContentText()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ShortText As PaletteContentText
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property LongText As PaletteContentText

        Public Property Padding As Padding = New Padding(-1)

        ''' <summary>The font of an input control's text.</summary>
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                If _owner IsNot Nothing Then
                    If value Is Nothing Then _owner.ResetFont() Else _owner.Font = value
                End If
            End Set
        End Property

        ''' <summary>The colour of an input control's text.</summary>
        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value
                If _owner IsNot Nothing Then
                    If value.IsEmpty Then _owner.ResetForeColor() Else _owner.ForeColor = value
                End If
            End Set
        End Property

        Public Function GetContentShortTextHint(state As PaletteState) As PaletteTextHint
            If ShortText.Hint = PaletteTextHint.Inherit Then Return PaletteTextHint.ClearTypeGridFit
            Return ShortText.Hint
        End Function
    End Class

    ''' <summary>Back and border.</summary>
    Public Class PaletteDouble
        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(owner As Control)
            Back = New PaletteBack(owner)
            Border = New PaletteBorder(owner)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Back As PaletteBack
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Border As PaletteBorder
    End Class

    Public Class PaletteDoubleRedirect
        Inherits PaletteDouble

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(owner As Control)
            MyBase.New(owner)
        End Sub
    End Class

    ''' <summary>The state object of a group box: back, border and the caption's content.</summary>
    Public Class PaletteGroupBoxRedirect
        Inherits PaletteDoubleRedirect

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(owner As Control)
            MyBase.New(owner)
            Content = New PaletteContent(owner)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Content As PaletteContent
    End Class

    ''' <summary>The state object of a form: back, border and the caption header.</summary>
    Public Class PaletteFormRedirect
        Inherits PaletteDoubleRedirect

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(owner As Control)
            MyBase.New(owner)
            Header = New PaletteTriple()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Header As PaletteTriple
    End Class

    ''' <summary>Back, border and content.</summary>
    Public Class PaletteTriple
        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(owner As Control)
            Back = New PaletteBack(owner)
            Border = New PaletteBorder(owner)
            Content = New PaletteContent(owner)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Back As PaletteBack
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Border As PaletteBorder
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Content As PaletteContent

        <Browsable(False)>
        Public ReadOnly Property PaletteContent As PaletteContent
            Get
                Return Content
            End Get
        End Property
    End Class

    ''' <summary>The state object of a combo box: the box itself, its list items and the drop-down back.</summary>
    Public Class PaletteComboBoxStates
        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(owner As Control)
            ComboBox = New PaletteTriple(owner)
            Item = New PaletteTriple()
            DropBack = New PaletteBack()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ComboBox As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Item As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property DropBack As PaletteBack
    End Class

    ''' <summary>The state object of a tree view or list box: back, border and the node/item look.</summary>
    Public Class PaletteListStates
        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(owner As Control)
            Back = New PaletteBack(owner)
            Border = New PaletteBorder(owner)
            Node = New PaletteTriple(owner)
            Item = Node
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Back As PaletteBack
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Border As PaletteBorder
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Node As PaletteTriple
        <Browsable(False)>
        Public ReadOnly Property Item As PaletteTriple
    End Class

    Friend NotInheritable Class StyleHelper
        Private Sub New()
        End Sub

        ''' <summary>Hands a horizontal text alignment on to a button or label.</summary>
        Public Shared Sub ApplyTextH(owner As Control, value As PaletteRelativeAlign)
            If owner Is Nothing OrElse value = PaletteRelativeAlign.Inherit Then Return
            Dim align As ContentAlignment
            Select Case value
                Case PaletteRelativeAlign.Near : align = ContentAlignment.MiddleLeft
                Case PaletteRelativeAlign.Far : align = ContentAlignment.MiddleRight
                Case Else : align = ContentAlignment.MiddleCenter
            End Select
            If TypeOf owner Is ButtonBase Then
                DirectCast(owner, ButtonBase).TextAlign = align
            ElseIf TypeOf owner Is Label Then
                DirectCast(owner, Label).TextAlign = align
            End If
        End Sub

        ''' <summary>Gives a label-like control the font its LabelStyle asks for, unless a font was set explicitly.</summary>
        Public Shared Sub ApplyLabelStyle(owner As Control, style As LabelStyle, common As PaletteContent, normal As PaletteContent)
            If common.ShortText.Font IsNot Nothing OrElse normal.ShortText.Font IsNot Nothing Then Return
            Dim baseFont = Control.DefaultFont
            Select Case style
                Case LabelStyle.BoldControl, LabelStyle.BoldPanel
                    owner.Font = New Font(baseFont, FontStyle.Bold)
                Case LabelStyle.ItalicControl, LabelStyle.ItalicPanel
                    owner.Font = New Font(baseFont, FontStyle.Italic)
                Case LabelStyle.TitleControl, LabelStyle.TitlePanel
                    owner.Font = New Font(baseFont.FontFamily, baseFont.Size + 3.0F, FontStyle.Bold)
                Case Else
                    owner.ResetFont()
            End Select
        End Sub

        Public Shared Function GetImage(owner As Control) As Image
            If TypeOf owner Is ButtonBase Then Return DirectCast(owner, ButtonBase).Image
            If TypeOf owner Is Label Then Return DirectCast(owner, Label).Image
            Return Nothing
        End Function

        Public Shared Sub SetImage(owner As Control, value As Image)
            If TypeOf owner Is ButtonBase Then
                Dim b = DirectCast(owner, ButtonBase)
                b.Image = value
                If TypeOf owner Is Button Then
                    b.TextImageRelation = If(value Is Nothing, TextImageRelation.Overlay, TextImageRelation.ImageBeforeText)
                End If
            ElseIf TypeOf owner Is Label Then
                Dim l = DirectCast(owner, Label)
                l.Image = value
                l.ImageAlign = ContentAlignment.MiddleLeft
            End If
        End Sub

        ''' <summary>Draws the sides named by DrawBorders as thin lines.</summary>
        Public Shared Sub DrawBorder(g As Graphics, bounds As Rectangle, border As PaletteBorder)
            Dim sides = border.DrawBorders
            If sides = PaletteDrawBorders.None OrElse sides = PaletteDrawBorders.Inherit Then Return
            Dim w = Math.Max(1, border.Width)
            Dim color = If(border.Color1.IsEmpty, SystemColors.ControlDark, border.Color1)
            Using b As New SolidBrush(color)
                If (sides And PaletteDrawBorders.Top) <> 0 Then g.FillRectangle(b, bounds.Left, bounds.Top, bounds.Width, w)
                If (sides And PaletteDrawBorders.Bottom) <> 0 Then g.FillRectangle(b, bounds.Left, bounds.Bottom - w, bounds.Width, w)
                If (sides And PaletteDrawBorders.Left) <> 0 Then g.FillRectangle(b, bounds.Left, bounds.Top, w, bounds.Height)
                If (sides And PaletteDrawBorders.Right) <> 0 Then g.FillRectangle(b, bounds.Right - w, bounds.Top, w, bounds.Height)
            End Using
        End Sub

        Public Shared Function BorderPadding(border As PaletteBorder) As Padding
            Dim sides = border.DrawBorders
            If sides = PaletteDrawBorders.Inherit Then Return Padding.Empty
            Dim w = Math.Max(1, border.Width)
            Return New Padding(If((sides And PaletteDrawBorders.Left) <> 0, w, 0), If((sides And PaletteDrawBorders.Top) <> 0, w, 0),
                               If((sides And PaletteDrawBorders.Right) <> 0, w, 0), If((sides And PaletteDrawBorders.Bottom) <> 0, w, 0))
        End Function
    End Class

    Public NotInheritable Class CommonHelper
        Private Sub New()
        End Sub

        Public Shared Function PaletteTextHintToRenderingHint(hint As PaletteTextHint) As TextRenderingHint
            Select Case hint
                Case PaletteTextHint.AntiAlias : Return TextRenderingHint.AntiAlias
                Case PaletteTextHint.AntiAliasGridFit : Return TextRenderingHint.AntiAliasGridFit
                Case PaletteTextHint.ClearTypeGridFit : Return TextRenderingHint.ClearTypeGridFit
                Case PaletteTextHint.SingleBitPerPixel : Return TextRenderingHint.SingleBitPerPixel
                Case PaletteTextHint.SingleBitPerPixelGridFit : Return TextRenderingHint.SingleBitPerPixelGridFit
                Case Else : Return TextRenderingHint.SystemDefault
            End Select
        End Function
    End Class

#End Region

#Region "Palettes"

    ''' <summary>A palette: answers the colours the program asks of it. The stand-in answers with system colours.</summary>
    Public Class PaletteBase
        Inherits Component

        Private _colorTable As KryptonColorTable

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Overridable Function GetBackColor1(style As PaletteBackStyle, state As PaletteState) As Color
            If state = PaletteState.Normal Then
                Select Case style
                    Case PaletteBackStyle.PanelClient, PaletteBackStyle.PanelAlternate, PaletteBackStyle.ControlClient,
                         PaletteBackStyle.ControlAlternate, PaletteBackStyle.FormMain, PaletteBackStyle.ButtonStandalone,
                         PaletteBackStyle.ButtonLowProfile, PaletteBackStyle.HeaderPrimary, PaletteBackStyle.HeaderSecondary,
                         PaletteBackStyle.SeparatorProfessionalSystem
                        Return SystemColors.Control
                    Case Else
                        Return SystemColors.Window
                End Select
            End If
            If state = PaletteState.Disabled Then Return SystemColors.Control
            ' Tracking, pressed, checked and any other state: a light highlight that keeps dark text readable.
            Return Color.FromArgb(255, 255, 220, 140)
        End Function

        Public Overridable Function GetBackColor2(style As PaletteBackStyle, state As PaletteState) As Color
            Return GetBackColor1(style, state)
        End Function

        Public Overridable Function GetBorderColor1(style As PaletteBorderStyle, state As PaletteState) As Color
            Return SystemColors.ControlDark
        End Function

        Public Overridable Function GetContentShortTextColor1(style As PaletteContentStyle, state As PaletteState) As Color
            If state = PaletteState.Disabled Then Return SystemColors.GrayText
            Return SystemColors.ControlText
        End Function

        Public Overridable Function GetContentShortTextFont(style As PaletteContentStyle, state As PaletteState) As Font
            Return Control.DefaultFont
        End Function

        Public Overridable Function GetContentShortTextHint(style As PaletteContentStyle, state As PaletteState) As PaletteTextHint
            Return PaletteTextHint.ClearTypeGridFit
        End Function

        <Browsable(False)>
        Public Overridable ReadOnly Property ColorTable As KryptonColorTable
            Get
                If _colorTable Is Nothing Then _colorTable = New KryptonColorTable(Me)
                Return _colorTable
            End Get
        End Property
    End Class

    ''' <summary>The palette of one of the built-in modes.</summary>
    Public Class PaletteModePalette
        Inherits PaletteBase

        Public Sub New(mode As PaletteModeManager)
            Me.Mode = mode
        End Sub

        Public ReadOnly Property Mode As PaletteModeManager
    End Class

    ''' <summary>A palette of the program's own: a component that the custom palettes are loaded into.</summary>
    Public Class KryptonPalette
        Inherits PaletteBase

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property BasePaletteMode As PaletteMode = PaletteMode.Global
        Public Property BasePalette As PaletteBase
    End Class

    ''' <summary>Colours for tool strips and menus, tied to the palette they come from.</summary>
    Public Class KryptonColorTable
        Inherits ProfessionalColorTable

        Public Sub New(palette As PaletteBase)
            Me.Palette = palette
        End Sub

        Public ReadOnly Property Palette As PaletteBase
    End Class

#End Region

End Namespace
