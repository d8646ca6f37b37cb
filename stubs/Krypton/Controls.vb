' Stand-in for the simple controls of the Krypton Toolkit (ComponentFactory.Krypton.Toolkit): each is the WinForms
' control of the same kind, with the Krypton properties the parts set (styles are kept; text, images and fonts shown).

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonForm
        Inherits Form

        Public Property PaletteMode As PaletteMode = PaletteMode.Global
    End Class

    Public Class KryptonButton
        Inherits Button

        Private _buttonStyle As ButtonStyle = ButtonStyle.Standalone

        Public Sub New()
            Values = New ButtonValues(Me)
            StateCommon = New PaletteState(Me)
            StateNormal = New PaletteState(Me)
            StateDisabled = New PaletteState(Nothing)
            StatePressed = New PaletteState(Nothing)
            StateTracking = New PaletteState(Nothing)
        End Sub

        Public ReadOnly Property Values As ButtonValues
        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public ReadOnly Property StatePressed As PaletteState
        Public ReadOnly Property StateTracking As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global

        ' the flat styles are drawn without a frame
        Public Property ButtonStyle As ButtonStyle
            Get
                Return _buttonStyle
            End Get
            Set(value As ButtonStyle)
                _buttonStyle = value
                Select Case value
                    Case ButtonStyle.LowProfile, ButtonStyle.ListItem, ButtonStyle.ButtonSpec, ButtonStyle.LinkLabel, ButtonStyle.NavigatorMini
                        FlatStyle = FlatStyle.Flat
                        FlatAppearance.BorderSize = 0
                    Case Else
                        FlatStyle = FlatStyle.Standard
                End Select
            End Set
        End Property
    End Class

    Public Class KryptonLabel
        Inherits Label

        Private _labelStyle As LabelStyle = LabelStyle.NormalControl

        Public Sub New()
            AutoSize = True
            Values = New LabelValues(Me)
            StateCommon = New PaletteState(Me)
            StateNormal = New PaletteState(Me)
            StateDisabled = New PaletteState(Nothing)
        End Sub

        Public ReadOnly Property Values As LabelValues
        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                ApplyLabelStyle(Me, value)
            End Set
        End Property
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox

        Private _labelStyle As LabelStyle = LabelStyle.NormalControl

        Public Sub New()
            AutoSize = True
            Values = New LabelValues(Me)
            StateCommon = New PaletteState(Me)
            StateNormal = New PaletteState(Me)
            StateDisabled = New PaletteState(Nothing)
        End Sub

        Public ReadOnly Property Values As LabelValues
        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                ApplyLabelStyle(Me, value)
            End Set
        End Property
    End Class

    Public Class KryptonRadioButton
        Inherits RadioButton

        Private _labelStyle As LabelStyle = LabelStyle.NormalControl

        Public Sub New()
            AutoSize = True
            Values = New LabelValues(Me)
            StateCommon = New PaletteState(Me)
            StateNormal = New PaletteState(Me)
            StateDisabled = New PaletteState(Nothing)
        End Sub

        Public ReadOnly Property Values As LabelValues
        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                ApplyLabelStyle(Me, value)
            End Set
        End Property
    End Class

    Public Class KryptonLinkLabel
        Inherits LinkLabel

        Private _labelStyle As LabelStyle = LabelStyle.NormalControl
        Private _linkBehavior As KryptonLinkBehavior = KryptonLinkBehavior.AlwaysUnderline

        Public Sub New()
            AutoSize = True
            Values = New LabelValues(Me)
        End Sub

        Public ReadOnly Property Values As LabelValues

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                ApplyLabelStyle(Me, value)
            End Set
        End Property

        Public Shadows Property LinkBehavior As KryptonLinkBehavior
            Get
                Return _linkBehavior
            End Get
            Set(value As KryptonLinkBehavior)
                _linkBehavior = value
                Select Case value
                    Case KryptonLinkBehavior.HoverUnderline : MyBase.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
                    Case KryptonLinkBehavior.NeverUnderline : MyBase.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
                    Case Else : MyBase.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
                End Select
            End Set
        End Property
    End Class

    Public Class KryptonTextBox
        Inherits TextBox

        Public Sub New()
            StateCommon = New PaletteInputControlTripleRedirect(Me)
            StateNormal = New PaletteInputControlTripleRedirect(Me)
            StateActive = New PaletteInputControlTripleRedirect(Nothing)
            StateDisabled = New PaletteInputControlTripleRedirect(Nothing)
        End Sub

        Public ReadOnly Property StateCommon As PaletteInputControlTripleRedirect
        Public ReadOnly Property StateNormal As PaletteInputControlTripleRedirect
        Public ReadOnly Property StateActive As PaletteInputControlTripleRedirect
        Public ReadOnly Property StateDisabled As PaletteInputControlTripleRedirect
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property InputControlStyle As InputControlStyle = InputControlStyle.Standalone
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Public Sub New()
            StateCommon = New PaletteInputControlTripleRedirect(Me)
            StateNormal = New PaletteInputControlTripleRedirect(Me)
            StateActive = New PaletteInputControlTripleRedirect(Nothing)
            StateDisabled = New PaletteInputControlTripleRedirect(Nothing)
        End Sub

        Public ReadOnly Property StateCommon As PaletteInputControlTripleRedirect
        Public ReadOnly Property StateNormal As PaletteInputControlTripleRedirect
        Public ReadOnly Property StateActive As PaletteInputControlTripleRedirect
        Public ReadOnly Property StateDisabled As PaletteInputControlTripleRedirect
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property InputControlStyle As InputControlStyle = InputControlStyle.Standalone
        Public Property DropBackStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
        Public Property DropButtonStyle As ButtonStyle = ButtonStyle.InputControl
        Public Property ItemStyle As ButtonStyle = ButtonStyle.ListItem

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' An item of a Krypton list box; the list shows its short text.
    Public Class KryptonListItem
        Public Property ShortText As String = ""
        Public Property LongText As String = ""
        Public Property Image As Image
        Public Property Tag As Object

        Public Overrides Function ToString() As String
            Return ShortText
        End Function
    End Class

    Public Class KryptonListBox
        Inherits ListBox

        Public Sub New()
            StateCommon = New PaletteState(Me)
            StateNormal = New PaletteState(Me)
            StateDisabled = New PaletteState(Nothing)
        End Sub

        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global

        ' the list itself
        Public ReadOnly Property ListBox As ListBox
            Get
                Return Me
            End Get
        End Property
    End Class

    Public Class KryptonCheckedListBox
        Inherits CheckedListBox
    End Class

    Public Class KryptonNumericUpDown
        Inherits NumericUpDown

        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property InputControlStyle As InputControlStyle = InputControlStyle.Standalone
    End Class

    Public Class KryptonRichTextBox
        Inherits RichTextBox

        Public Sub New()
            StateCommon = New PaletteInputControlTripleRedirect(Me)
        End Sub

        Public ReadOnly Property StateCommon As PaletteInputControlTripleRedirect
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property InputControlStyle As InputControlStyle = InputControlStyle.Standalone
    End Class

End Namespace
