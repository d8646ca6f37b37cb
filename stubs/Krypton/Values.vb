' Stand-in for the Values objects of the Krypton Toolkit (ComponentFactory.Krypton.Toolkit): a control's text and
' image as Krypton sets them, handed to the WinForms control's Text and Image.

Namespace ComponentFactory.Krypton.Toolkit

    ' Values of a label, check box, radio button or link label.
    Public Class LabelValues
        Private ReadOnly _owner As Control
        Private _image As Image

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property

        Public Property ExtraText As String = ""

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                ShowImage(_owner, value)
            End Set
        End Property

        Public Property ImageTransparentColor As Color = Color.Empty
    End Class

    ' The images a check button shows in its checked states; kept only.
    Public Class CheckButtonImageStates
        Public Property ImageCheckedNormal As Image
        Public Property ImageCheckedPressed As Image
        Public Property ImageCheckedTracking As Image
    End Class

    ' Values of a button.
    Public Class ButtonValues
        Private ReadOnly _owner As Control
        Private _image As Image

        Friend Sub New(owner As Control)
            _owner = owner
            ImageStates = New CheckButtonImageStates()
        End Sub

        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property

        Public Property ExtraText As String = ""

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                ShowImage(_owner, value)
            End Set
        End Property

        Public ReadOnly Property ImageStates As CheckButtonImageStates
        Public Property ImageTransparentColor As Color = Color.Empty
    End Class

    ' Heading, description and image of a header or group box caption; the owner shows them when they change.
    Public Class HeaderValuesBase
        Private ReadOnly _changed As Action
        Private _heading As String = ""
        Private _description As String = ""
        Private _image As Image

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        Public Property Heading As String
            Get
                Return _heading
            End Get
            Set(value As String)
                _heading = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(value As String)
                _description = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                If _changed IsNot Nothing Then _changed()
            End Set
        End Property
    End Class

End Namespace
