' Stand-in for ComponentFactory.Krypton.Toolkit (the library is not served here), written from the project's callers.
' This file: the Values objects of the controls (Values.Text, Values.Heading, ...) and KryptonListItem.
Imports System.ComponentModel

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>Text, extra text and image of a label, check box or radio button. Text and Image are the control's own.</summary>
    Public Class LabelValues
        Protected ReadOnly Owner As Control
        Private _extraText As String = String.Empty

        Friend Sub New(owner As Control)
            Me.Owner = owner
        End Sub

        Public Property Text As String
            Get
                Return Owner.Text
            End Get
            Set(value As String)
                Owner.Text = value
            End Set
        End Property

        ''' <summary>Kept only; the stand-in shows no second text.</summary>
        Public Property ExtraText As String
            Get
                Return _extraText
            End Get
            Set(value As String)
                _extraText = If(value, String.Empty)
            End Set
        End Property

        Public Overridable Property Image As Image
            Get
                Return StyleHelper.GetImage(Owner)
            End Get
            Set(value As Image)
                StyleHelper.SetImage(Owner, value)
            End Set
        End Property

        Public Property ImageTransparentColor As Color = Color.Empty
    End Class

    ''' <summary>The values of a button: as a label's, plus the images of the checked states.</summary>
    Public Class ButtonValues
        Inherits LabelValues

        Private _image As Image
        Friend Changed As Action

        Friend Sub New(owner As Control)
            MyBase.New(owner)
            ImageStates = New ButtonImageStates(Me)
        End Sub

        Public Overrides Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                OnChanged()
            End Set
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ImageStates As ButtonImageStates

        Friend Sub OnChanged()
            If Changed IsNot Nothing Then
                Changed.Invoke()
            Else
                StyleHelper.SetImage(Owner, _image)
            End If
        End Sub

        ''' <summary>The image to show for the given checked state.</summary>
        Friend Function ImageFor(isChecked As Boolean) As Image
            If isChecked AndAlso ImageStates.ImageCheckedNormal IsNot Nothing Then Return ImageStates.ImageCheckedNormal
            If Not isChecked AndAlso ImageStates.ImageNormal IsNot Nothing Then Return ImageStates.ImageNormal
            Return _image
        End Function
    End Class

    Public Class ButtonImageStates
        Private ReadOnly _values As ButtonValues
        Private _checkedNormal As Image
        Private _normal As Image

        Friend Sub New(values As ButtonValues)
            _values = values
        End Sub

        Public Property ImageDisabled As Image
        Public Property ImagePressed As Image
        Public Property ImageTracking As Image
        Public Property ImageCheckedPressed As Image
        Public Property ImageCheckedTracking As Image

        Public Property ImageNormal As Image
            Get
                Return _normal
            End Get
            Set(value As Image)
                _normal = value
                _values.OnChanged()
            End Set
        End Property

        Public Property ImageCheckedNormal As Image
            Get
                Return _checkedNormal
            End Get
            Set(value As Image)
                _checkedNormal = value
                _values.OnChanged()
            End Set
        End Property
    End Class

    ''' <summary>Heading, description and image of a header, header group or group box.</summary>
    Public Class HeaderValues
        Private ReadOnly _getHeading As Func(Of String)
        Private ReadOnly _setHeading As Action(Of String)
        Private ReadOnly _changed As Action
        Private _heading As String = String.Empty
        Private _description As String = String.Empty
        Private _image As Image

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        ''' <summary>Values whose heading is a control's Text.</summary>
        Friend Sub New(getHeading As Func(Of String), setHeading As Action(Of String), changed As Action)
            _getHeading = getHeading
            _setHeading = setHeading
            _changed = changed
        End Sub

        Public Property Heading As String
            Get
                If _getHeading IsNot Nothing Then Return _getHeading()
                Return _heading
            End Get
            Set(value As String)
                If _setHeading IsNot Nothing Then
                    _setHeading(value)
                Else
                    _heading = If(value, String.Empty)
                End If
                Notify()
            End Set
        End Property

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(value As String)
                _description = If(value, String.Empty)
                Notify()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                Notify()
            End Set
        End Property

        Public Property ImageTransparentColor As Color = Color.Empty

        Private Sub Notify()
            If _changed IsNot Nothing Then _changed.Invoke()
        End Sub
    End Class

    ''' <summary>An entry of a list or combo box with a short text, a long text and an image. Shows its short text.</summary>
    Public Class KryptonListItem

        Public Sub New()
            Me.New(String.Empty, String.Empty, Nothing)
        End Sub

        Public Sub New(shortText As String)
            Me.New(shortText, String.Empty, Nothing)
        End Sub

        Public Sub New(shortText As String, longText As String)
            Me.New(shortText, longText, Nothing)
        End Sub

        Public Sub New(shortText As String, longText As String, image As Image)
            Me.ShortText = shortText
            Me.LongText = longText
            Me.Image = image
        End Sub

        Public Property ShortText As String
        Public Property LongText As String
        Public Property Image As Image
        Public Property ImageTransparentColor As Color = Color.Empty
        Public Property Tag As Object

        Public Overrides Function ToString() As String
            Return If(ShortText, String.Empty)
        End Function
    End Class

End Namespace
