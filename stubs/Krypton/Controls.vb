' Stand-in for ComponentFactory.Krypton.Toolkit (the library is not served here), written from the project's callers.
' This file: the simple controls. Each one is the matching Windows Forms control with the style members kept as plain
' properties; where cheap, a font, text colour, back colour or back image set through StateCommon reaches the control.
Imports System.ComponentModel

Namespace ComponentFactory.Krypton.Toolkit

#Region "Buttons"

    Public Class KryptonButton
        Inherits Button

        Public Sub New()
            Values = New ButtonValues(Me)
            StateCommon = New PaletteTriple(Me)
            StateNormal = New PaletteTriple(Me)
            StateDisabled = New PaletteTriple()
            StatePressed = New PaletteTriple()
            StateTracking = New PaletteTriple()
            OverrideFocus = New PaletteTriple()
            OverrideDefault = New PaletteTriple()
            UseVisualStyleBackColor = True
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Values As ButtonValues
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StatePressed As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateTracking As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property OverrideFocus As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property OverrideDefault As PaletteTriple

        Public Property ButtonStyle As ButtonStyle = ButtonStyle.Standalone
        Public Property Orientation As VisualOrientation = VisualOrientation.Top
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

    ''' <summary>A button that stays pressed: Checked flips on each click and CheckedChanged reports it.</summary>
    <DefaultEvent("CheckedChanged")>
    Public Class KryptonCheckButton
        Inherits KryptonButton

        Private _checked As Boolean
        Friend CheckSet As KryptonCheckSet

        Public Event CheckedChanged As EventHandler

        Public Sub New()
            Values.Changed = AddressOf UpdateImage
            StateCheckedNormal = New PaletteTriple()
            StateCheckedPressed = New PaletteTriple()
            StateCheckedTracking = New PaletteTriple()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCheckedNormal As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCheckedPressed As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCheckedTracking As PaletteTriple

        <DefaultValue(False), Bindable(True)>
        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If _checked = value Then Return
                _checked = value
                UpdateImage()
                Invalidate()
                OnCheckedChanged(EventArgs.Empty)
            End Set
        End Property

        Protected Overridable Sub OnCheckedChanged(e As EventArgs)
            RaiseEvent CheckedChanged(Me, e)
            If CheckSet IsNot Nothing Then CheckSet.ButtonCheckedChanged(Me)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            ' In a check set the checked button stays checked when clicked again.
            If CheckSet Is Nothing OrElse Not _checked OrElse CheckSet.AllowUncheck Then Checked = Not _checked
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _checked Then
                Dim r = ClientRectangle
                Using b As New SolidBrush(Color.FromArgb(70, SystemColors.Highlight))
                    e.Graphics.FillRectangle(b, r)
                End Using
                ControlPaint.DrawBorder(e.Graphics, r, SystemColors.Highlight, ButtonBorderStyle.Solid)
            End If
        End Sub

        Private Sub UpdateImage()
            StyleHelper.SetImage(Me, Values.ImageFor(_checked))
        End Sub
    End Class

#End Region

#Region "Labels, check boxes, radio buttons"

    ''' <summary>The base of the simple Krypton controls (KryptonLabel); a Label here.</summary>
    Public Class VisualSimpleBase
        Inherits Label
    End Class

    Public Class KryptonLabel
        Inherits VisualSimpleBase

        Private _labelStyle As LabelStyle = LabelStyle.NormalControl

        Public Sub New()
            Values = New LabelValues(Me)
            StateCommon = New PaletteContent(Me)
            StateNormal = New PaletteContent(Me)
            StateDisabled = New PaletteContent()
            AutoSize = True
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Values As LabelValues
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteContent
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteContent
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteContent

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                StyleHelper.ApplyLabelStyle(Me, value, StateCommon, StateNormal)
            End Set
        End Property

        <DefaultValue(True)>
        Public Overrides Property AutoSize As Boolean
            Get
                Return MyBase.AutoSize
            End Get
            Set(value As Boolean)
                MyBase.AutoSize = value
            End Set
        End Property

        Public Property Orientation As VisualOrientation = VisualOrientation.Top
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
        Public Property Target As Control
    End Class

    ''' <summary>A label whose text wraps to the width its parent leaves it.</summary>
    Public Class KryptonWrapLabel
        Inherits Label

        Private _labelStyle As LabelStyle = LabelStyle.NormalControl

        Public Sub New()
            StateCommon = New PaletteContent(Me)
            StateNormal = New PaletteContent(Me)
            AutoSize = True
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteContent
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteContent

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                StyleHelper.ApplyLabelStyle(Me, value, StateCommon, StateNormal)
            End Set
        End Property

        <DefaultValue(True)>
        Public Overrides Property AutoSize As Boolean
            Get
                Return MyBase.AutoSize
            End Get
            Set(value As Boolean)
                MyBase.AutoSize = value
            End Set
        End Property

        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase

        Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
            Dim maxWidth As Integer = Integer.MaxValue
            If MaximumSize.Width > 0 Then
                maxWidth = MaximumSize.Width
            ElseIf Parent IsNot Nothing Then
                maxWidth = Math.Max(20, Parent.ClientSize.Width - Left - Parent.Padding.Right - Margin.Right)
            End If
            Dim measured = TextRenderer.MeasureText(If(Text, String.Empty), Font, New Size(maxWidth, Integer.MaxValue),
                                                    TextFormatFlags.WordBreak Or TextFormatFlags.TextBoxControl)
            Return New Size(measured.Width + Padding.Horizontal, measured.Height + Padding.Vertical)
        End Function
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox

        Private _labelStyle As LabelStyle = LabelStyle.NormalControl

        Public Sub New()
            Values = New LabelValues(Me)
            StateCommon = New PaletteContent(Me)
            StateNormal = New PaletteContent(Me)
            StateDisabled = New PaletteContent()
            OverrideFocus = New PaletteContent()
            AutoSize = True
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Values As LabelValues
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteContent
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteContent
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteContent
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property OverrideFocus As PaletteContent

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                StyleHelper.ApplyLabelStyle(Me, value, StateCommon, StateNormal)
            End Set
        End Property

        <DefaultValue(True)>
        Public Overrides Property AutoSize As Boolean
            Get
                Return MyBase.AutoSize
            End Get
            Set(value As Boolean)
                MyBase.AutoSize = value
            End Set
        End Property

        Public Property Orientation As VisualOrientation = VisualOrientation.Top
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

    Public Class KryptonRadioButton
        Inherits RadioButton

        Private _labelStyle As LabelStyle = LabelStyle.NormalControl

        Public Sub New()
            Values = New LabelValues(Me)
            StateCommon = New PaletteContent(Me)
            StateNormal = New PaletteContent(Me)
            StateDisabled = New PaletteContent()
            OverrideFocus = New PaletteContent()
            AutoSize = True
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Values As LabelValues
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteContent
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteContent
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteContent
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property OverrideFocus As PaletteContent

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                StyleHelper.ApplyLabelStyle(Me, value, StateCommon, StateNormal)
            End Set
        End Property

        <DefaultValue(True)>
        Public Overrides Property AutoSize As Boolean
            Get
                Return MyBase.AutoSize
            End Get
            Set(value As Boolean)
                MyBase.AutoSize = value
            End Set
        End Property

        Public Property Orientation As VisualOrientation = VisualOrientation.Top
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

#End Region

#Region "Input controls"

    Public Class KryptonTextBox
        Inherits TextBox

        Public Sub New()
            StateCommon = New PaletteTriple(Me)
            StateNormal = New PaletteTriple(Me)
            StateDisabled = New PaletteTriple()
            StateActive = New PaletteTriple()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateActive As PaletteTriple

        ''' <summary>The inner text box: the control itself.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property TextBox As TextBox
            Get
                Return Me
            End Get
        End Property

        Public Property AlwaysActive As Boolean = True
        Public Property InputControlStyle As InputControlStyle = InputControlStyle.Standalone
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

    Public Class KryptonMaskedTextBox
        Inherits MaskedTextBox

        Public Sub New()
            StateCommon = New PaletteTriple(Me)
            StateNormal = New PaletteTriple(Me)
            StateDisabled = New PaletteTriple()
            StateActive = New PaletteTriple()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateActive As PaletteTriple

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property MaskedTextBox As MaskedTextBox
            Get
                Return Me
            End Get
        End Property

        Public Property AlwaysActive As Boolean = True
        Public Property InputControlStyle As InputControlStyle = InputControlStyle.Standalone
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

    Public Class KryptonNumericUpDown
        Inherits NumericUpDown

        Public Sub New()
            StateCommon = New PaletteTriple(Me)
            StateNormal = New PaletteTriple(Me)
            StateDisabled = New PaletteTriple()
            StateActive = New PaletteTriple()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateActive As PaletteTriple

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property NumericUpDown As NumericUpDown
            Get
                Return Me
            End Get
        End Property

        Public Property AlwaysActive As Boolean = True
        Public Property InputControlStyle As InputControlStyle = InputControlStyle.Standalone
        Public Property UpDownButtonStyle As ButtonStyle = ButtonStyle.InputControl
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

    Public Class KryptonDomainUpDown
        Inherits DomainUpDown

        Public Sub New()
            StateCommon = New PaletteTriple(Me)
            StateNormal = New PaletteTriple(Me)
            StateDisabled = New PaletteTriple()
            StateActive = New PaletteTriple()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteTriple
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateActive As PaletteTriple

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property DomainUpDown As DomainUpDown
            Get
                Return Me
            End Get
        End Property

        Public Property AlwaysActive As Boolean = True
        Public Property InputControlStyle As InputControlStyle = InputControlStyle.Standalone
        Public Property UpDownButtonStyle As ButtonStyle = ButtonStyle.InputControl
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Public Sub New()
            StateCommon = New PaletteComboBoxStates(Me)
            StateNormal = New PaletteComboBoxStates(Me)
            StateDisabled = New PaletteComboBoxStates()
            StateActive = New PaletteComboBoxStates()
            StateTracking = New PaletteComboBoxStates()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteComboBoxStates
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteComboBoxStates
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteComboBoxStates
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateActive As PaletteComboBoxStates
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateTracking As PaletteComboBoxStates

        ''' <summary>The inner combo box: the control itself.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property ComboBox As ComboBox
            Get
                Return Me
            End Get
        End Property

        Public Property AlwaysActive As Boolean = True
        Public Property DropButtonStyle As ButtonStyle = ButtonStyle.InputControl
        Public Property DropBackStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
        Public Property InputControlStyle As InputControlStyle = InputControlStyle.Standalone
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonTrackBar
        Inherits TrackBar

        Public Property BackStyle As PaletteBackStyle = PaletteBackStyle.PanelClient
        Public Property DrawBackground As Boolean
        Public Property TrackBarSize As PaletteTrackBarSize = PaletteTrackBarSize.Medium
        Public Property VolumeControl As Boolean
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

#End Region

#Region "Lists, trees, grids, calendar, edge"

    Public Class KryptonTreeView
        Inherits TreeView

        Public Sub New()
            StateCommon = New PaletteListStates(Me)
            StateNormal = New PaletteListStates(Me)
            StateDisabled = New PaletteListStates()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteListStates
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteListStates
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteListStates

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property TreeView As TreeView
            Get
                Return Me
            End Get
        End Property

        Public Property BackStyle As PaletteBackStyle = PaletteBackStyle.InputControlStandalone
        ''' <summary>The palette border style; the tree keeps its own Windows Forms border.</summary>
        Public Shadows Property BorderStyle As PaletteBorderStyle = PaletteBorderStyle.InputControlStandalone
        Public Property ItemStyle As ButtonStyle = ButtonStyle.ListItem
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

    Public Class KryptonListBox
        Inherits ListBox

        Public Sub New()
            StateCommon = New PaletteListStates(Me)
            StateNormal = New PaletteListStates(Me)
            StateDisabled = New PaletteListStates()
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteListStates
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateNormal As PaletteListStates
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateDisabled As PaletteListStates

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property ListBox As ListBox
            Get
                Return Me
            End Get
        End Property

        Public Property BackStyle As PaletteBackStyle = PaletteBackStyle.InputControlStandalone
        Public Property ItemStyle As ButtonStyle = ButtonStyle.ListItem
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

    Public Class KryptonMonthCalendar
        Inherits MonthCalendar

        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

    ''' <summary>A thin separator line.</summary>
    Public Class KryptonBorderEdge
        Inherits Control

        Private _orientation As Orientation = Orientation.Horizontal

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            SetStyle(ControlStyles.Selectable, False)
            StateCommon = New PaletteBorder()
            TabStop = False
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As PaletteBorder

        Public Property BorderStyle As PaletteBorderStyle = PaletteBorderStyle.ControlClient
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase

        Public Property Orientation As Orientation
            Get
                Return _orientation
            End Get
            Set(value As Orientation)
                _orientation = value
                Invalidate()
            End Set
        End Property

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(50, 1)
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim color = If(StateCommon.Color1.IsEmpty, SystemColors.ControlDark, StateCommon.Color1)
            Using b As New SolidBrush(color)
                e.Graphics.FillRectangle(b, ClientRectangle)
            End Using
        End Sub
    End Class

    Public Class KryptonDataGridView
        Inherits DataGridView

        Public Property HideOuterBorders As Boolean
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property Palette As PaletteBase
    End Class

    Public Class KryptonDataGridViewButtonColumn
        Inherits DataGridViewButtonColumn
    End Class

    Public Class KryptonDataGridViewComboBoxColumn
        Inherits DataGridViewComboBoxColumn
    End Class

    ''' <summary>A grid column for numbers; the limits are kept, the cells edit as text.</summary>
    Public Class KryptonDataGridViewNumericUpDownColumn
        Inherits DataGridViewTextBoxColumn

        Public Property Minimum As Decimal = 0D
        Public Property Maximum As Decimal = 100D
        Public Property Increment As Decimal = 1D
        Public Property DecimalPlaces As Integer
        Public Property Hexadecimal As Boolean
        Public Property ThousandsSeparator As Boolean

        Public Overrides Function Clone() As Object
            Dim c = DirectCast(MyBase.Clone(), KryptonDataGridViewNumericUpDownColumn)
            c.Minimum = Minimum
            c.Maximum = Maximum
            c.Increment = Increment
            c.DecimalPlaces = DecimalPlaces
            c.Hexadecimal = Hexadecimal
            c.ThousandsSeparator = ThousandsSeparator
            Return c
        End Function
    End Class

#End Region

End Namespace
