' Stand-in for ComponentFactory.Krypton.Toolkit (the library is not served here), written from the project's callers.
' This file: the components - KryptonManager (the global palette), KryptonCheckSet and KryptonContextMenuItems.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>
    ''' Holds the palette of the whole program. The settings are shared by every instance, as the program
    ''' places a manager on several forms; GlobalPaletteChanged is raised whenever the mode or palette changes.
    ''' </summary>
    <ToolboxItem(True)>
    Public Class KryptonManager
        Inherits Component

        Private Shared _mode As PaletteModeManager = PaletteModeManager.Office2010Blue
        Private Shared _palette As PaletteBase
        Private Shared _allowFormChrome As Boolean = True
        Private Shared ReadOnly _strings As New KryptonGlobalStrings()
        Private Shared ReadOnly _modePalettes As New Dictionary(Of PaletteModeManager, PaletteBase)

        Public Shared Event GlobalPaletteChanged As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property GlobalPaletteMode As PaletteModeManager
            Get
                Return _mode
            End Get
            Set(value As PaletteModeManager)
                If _mode = value Then Return
                _mode = value
                OnGlobalPaletteChanged(Me)
            End Set
        End Property

        ''' <summary>A palette of the program's own; assigning one switches the mode to Custom.</summary>
        <DefaultValue(CType(Nothing, String))>
        Public Property GlobalPalette As PaletteBase
            Get
                Return _palette
            End Get
            Set(value As PaletteBase)
                If _palette Is value AndAlso (value Is Nothing OrElse _mode = PaletteModeManager.Custom) Then Return
                _palette = value
                If value IsNot Nothing Then _mode = PaletteModeManager.Custom
                OnGlobalPaletteChanged(Me)
            End Set
        End Property

        Public Property GlobalAllowFormChrome As Boolean
            Get
                Return _allowFormChrome
            End Get
            Set(value As Boolean)
                _allowFormChrome = value
            End Set
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property GlobalStrings As KryptonGlobalStrings
            Get
                Return _strings
            End Get
        End Property

        Friend Shared ReadOnly Property SharedStrings As KryptonGlobalStrings
            Get
                Return _strings
            End Get
        End Property

        ''' <summary>The palette in use: the custom palette in Custom mode, else the palette of the mode.</summary>
        Public Shared ReadOnly Property CurrentGlobalPalette As PaletteBase
            Get
                If _mode = PaletteModeManager.Custom AndAlso _palette IsNot Nothing Then Return _palette
                Return GetPaletteForMode(_mode)
            End Get
        End Property

        Public Shared Function GetPaletteForMode(mode As PaletteModeManager) As PaletteBase
            SyncLock _modePalettes
                Dim p As PaletteBase = Nothing
                If Not _modePalettes.TryGetValue(mode, p) Then
                    p = New PaletteModePalette(mode)
                    _modePalettes(mode) = p
                End If
                Return p
            End SyncLock
        End Function

        Private Shared Sub OnGlobalPaletteChanged(sender As Object)
            RaiseEvent GlobalPaletteChanged(sender, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>The button and day texts that the manager's dialogs use.</summary>
    Public Class KryptonGlobalStrings
        Public Property OK As String = "OK"
        Public Property Cancel As String = "Cancel"
        Public Property Yes As String = "Yes"
        Public Property No As String = "No"
        Public Property Abort As String = "Abort"
        Public Property Retry As String = "Retry"
        Public Property Ignore As String = "Ignore"
        Public Property Close As String = "Close"
        Public Property Today As String = "Today"
        Public Property Help As String = "Help"
    End Class

    ''' <summary>Keeps one of its check buttons checked: checking one unchecks the others.</summary>
    <DefaultEvent("CheckedButtonChanged")>
    Public Class KryptonCheckSet
        Inherits Component
        Implements ISupportInitialize

        Private _checkedButton As KryptonCheckButton
        Private _initializing As Boolean
        Private _updating As Boolean

        Public Event CheckedButtonChanged As EventHandler

        Public Sub New()
            CheckButtons = New KryptonCheckButtonCollection(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property CheckButtons As KryptonCheckButtonCollection

        ''' <summary>May the checked button be unchecked, leaving none checked.</summary>
        <DefaultValue(False)>
        Public Property AllowUncheck As Boolean

        Public Property CheckedButton As KryptonCheckButton
            Get
                Return _checkedButton
            End Get
            Set(value As KryptonCheckButton)
                If value Is _checkedButton Then
                    If value IsNot Nothing AndAlso Not value.Checked Then Sync(value)
                    Return
                End If
                If value IsNot Nothing AndAlso Not CheckButtons.Contains(value) Then
                    Throw New ArgumentOutOfRangeException(NameOf(value), "The button is not in the check set.")
                End If
                _checkedButton = value
                Sync(value)
                If Not _initializing Then RaiseEvent CheckedButtonChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The position of the checked button in CheckButtons, -1 if none is checked.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property CheckedIndex As Integer
            Get
                If _checkedButton Is Nothing Then Return -1
                Return CheckButtons.IndexOf(_checkedButton)
            End Get
            Set(value As Integer)
                If value < 0 Then
                    CheckedButton = Nothing
                Else
                    CheckedButton = CheckButtons(value)
                End If
            End Set
        End Property

        ''' <summary>Gives each button its checked state from the checked button.</summary>
        Private Sub Sync(checkedOne As KryptonCheckButton)
            _updating = True
            Try
                For Each b In CheckButtons
                    b.Checked = b Is checkedOne
                Next
            Finally
                _updating = False
            End Try
        End Sub

        ''' <summary>Called by a button of the set when its Checked changes.</summary>
        Friend Sub ButtonCheckedChanged(button As KryptonCheckButton)
            If _updating Then Return
            If button.Checked Then
                CheckedButton = button
            ElseIf button Is _checkedButton Then
                If AllowUncheck Then
                    CheckedButton = Nothing
                Else
                    Sync(button)
                End If
            End If
        End Sub

        Friend Sub ButtonAdded(button As KryptonCheckButton)
            button.CheckSet = Me
            If button.Checked Then CheckedButton = button
        End Sub

        Friend Sub ButtonRemoved(button As KryptonCheckButton)
            If button.CheckSet Is Me Then button.CheckSet = Nothing
            If button Is _checkedButton Then
                _checkedButton = Nothing
                If Not _initializing Then RaiseEvent CheckedButtonChanged(Me, EventArgs.Empty)
            End If
        End Sub

        ''' <summary>While the designer code runs, CheckedButtonChanged is not raised.</summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
        End Sub
    End Class

    Public Class KryptonCheckButtonCollection
        Inherits Collection(Of KryptonCheckButton)

        Private ReadOnly _owner As KryptonCheckSet

        Friend Sub New(owner As KryptonCheckSet)
            _owner = owner
        End Sub

        Public Sub AddRange(buttons As KryptonCheckButton())
            If buttons Is Nothing Then Return
            For Each b In buttons
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As KryptonCheckButton)
            If item Is Nothing Then Throw New ArgumentNullException(NameOf(item))
            If Contains(item) Then Return
            MyBase.InsertItem(index, item)
            _owner.ButtonAdded(item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim item = Me(index)
            MyBase.RemoveItem(index)
            _owner.ButtonRemoved(item)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As KryptonCheckButton)
            Dim old = Me(index)
            MyBase.SetItem(index, item)
            _owner.ButtonRemoved(old)
            _owner.ButtonAdded(item)
        End Sub

        Protected Overrides Sub ClearItems()
            Dim old = Me.ToArray()
            MyBase.ClearItems()
            For Each b In old
                _owner.ButtonRemoved(b)
            Next
        End Sub
    End Class

    ''' <summary>A group of context menu items; kept as a plain component holding its items.</summary>
    <ToolboxItem(False)>
    Public Class KryptonContextMenuItems
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(items As Object())
            Me.New()
            If items IsNot Nothing Then
                For Each i In items
                    Me.Items.Add(i)
                Next
            End If
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Items As New Collection(Of Object)

        Public Property StandardStyle As Boolean = True
        Public Property ImageColumn As Boolean = True
        Public Property Visible As Boolean = True
    End Class

End Namespace
