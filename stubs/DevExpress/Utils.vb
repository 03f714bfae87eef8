' Stand-in for DevExpress WinForms (DevExpress.Utils, DevExpress.LookAndFeel, DevExpress.Skins),
' written from the program's callers: appearance, format, tool-tip and look-and-feel settings.
' An appearance that belongs to a control puts its font, colours and alignment on that control;
' skins and look-and-feel names are kept and change nothing.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevExpress.Utils

    ''' <summary>
    ''' Font, colour and alignment settings reach a control only through an AppearanceObject built
    ''' with that control as its owner; tool-tip, skin and look-and-feel settings are stored and
    ''' have no effect.
    ''' </summary>
    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum HorzAlignment
        [Default] = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    Public Enum FormatType
        None = 0
        DateTime = 2
    End Enum

    Public Enum ToolTipType
        [Default] = 0
        SuperTip = 2
    End Enum

    Public Enum ToolTipIconType
        None = 0
        Hand = 3
    End Enum

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType = FormatType.None
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Friend Owner As Control
        Private _hAlignment As HorzAlignment

        Public Property HAlignment As HorzAlignment
            Get
                Return _hAlignment
            End Get
            Set(ByVal value As HorzAlignment)
                ' Only a TextBox owner takes the alignment; a label or button keeps it with no
                ' effect, though DevExpress draws their text with it.
                _hAlignment = value
                Dim box = TryCast(Owner, TextBox)
                If box IsNot Nothing Then
                    box.TextAlign = If(value = HorzAlignment.Far, HorizontalAlignment.Right, If(value = HorzAlignment.Center, HorizontalAlignment.Center, HorizontalAlignment.Left))
                End If
            End Set
        End Property
    End Class

    ''' <summary>Font and colours of a control or a part of it; when it belongs to a control, they are put on it.</summary>
    Public Class AppearanceObject
        Private _owner As Control
        Private _font As Font
        Private _foreColor As Color
        Private _backColor As Color

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Property BackColor2 As Color

        Public Sub New()
        End Sub

        Friend Sub New(ByVal owner As Control)
            _owner = owner
            TextOptions.Owner = owner
        End Sub

        Public Property Font As Font
            Get
                Return If(_font, If(_owner IsNot Nothing, _owner.Font, Control.DefaultFont))
            End Get
            Set(ByVal value As Font)
                _font = value
                If _owner IsNot Nothing AndAlso value IsNot Nothing Then _owner.Font = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(ByVal value As Color)
                _foreColor = value
                If _owner IsNot Nothing Then _owner.ForeColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(ByVal value As Color)
                _backColor = value
                If _owner IsNot Nothing Then _owner.BackColor = value
            End Set
        End Property
    End Class

    Public Class ToolTipController
        Inherits Component

        Public Property Rounded As Boolean
        Public Property ShowBeak As Boolean
        Public Property ToolTipType As ToolTipType
        Public ReadOnly Property AppearanceTitle As New AppearanceObject

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    ''' <summary>The form's tool-tip settings; the tips themselves are shown by the controls' ToolTip text.</summary>
    Public Class DefaultToolTipController
        Inherits Component

        Public ReadOnly Property DefaultController As New ToolTipController

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' Ignored here, whereas DevExpress lets HTML tags format this control's tips.
        ''' </summary>
        Public Sub SetAllowHtmlText(ByVal control As Control, ByVal value As DefaultBoolean)
        End Sub
    End Class

    Public Class ImageCollection
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    ''' <summary>One System.Windows.Forms.ToolTip that shows the ToolTip text of the stand-in controls.</summary>
    Friend Module ToolTips
        Private _tip As ToolTip

        Friend Sub SetTip(ByVal control As Control, ByVal text As String)
            If _tip Is Nothing Then _tip = New ToolTip
            _tip.SetToolTip(control, text)
        End Sub
    End Module

End Namespace

Namespace DevExpress.LookAndFeel

    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
    End Class

    Public Class DefaultLookAndFeel
        Inherits Component

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace

Namespace DevExpress.Skins

    Public Class SkinManager
        ''' <summary>
        ''' Does nothing here, whereas DevExpress lets XtraForm title bars be drawn with the skin.
        ''' </summary>
        Public Shared Sub EnableFormSkins()
        End Sub
    End Class

End Namespace
