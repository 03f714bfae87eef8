' Stand-in for DevExpress WinForms (DevExpress.XtraEditors.Repository), written from the program's
' callers: the Properties of each editor. Settings that a Windows Forms control has (read-only, maximum
' length, password character, border, caption, range) are put on the editor; the rest are kept.
Imports System.Collections
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>
    ''' Editor settings live in these items; once SetOwner gives an item its Windows Forms control,
    ''' settings that control has are written straight onto it, so the control holds that state. An
    ''' item with no owner keeps only the values that have fields of their own. The editors call
    ''' SetOwner from their constructors, before any setting is made.
    ''' </summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Protected Friend OwnerEdit As Control
        Private _appearance As New AppearanceObject
        Private _readOnly As Boolean
        Private _borderStyle As BorderStyles

        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel

        Friend Sub SetOwner(ByVal owner As Control)
            OwnerEdit = owner
            _appearance = New AppearanceObject(owner)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(ByVal value As Boolean)
                _readOnly = value
                If TypeOf OwnerEdit Is TextBox Then DirectCast(OwnerEdit, TextBox).ReadOnly = value
                If TypeOf OwnerEdit Is CheckBox Then DirectCast(OwnerEdit, CheckBox).AutoCheck = Not value
            End Set
        End Property

        Public Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(ByVal value As BorderStyles)
                _borderStyle = value
                If TypeOf OwnerEdit Is TextBox Then DirectCast(OwnerEdit, TextBox).BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.Fixed3D)
            End Set
        End Property

        ''' <summary>True between BeginInit and EndInit, while the designer sets the editor up: it raises no events then.</summary>
        Public ReadOnly Property IsLoading As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _IsLoading = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _IsLoading = False
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public ReadOnly Property Mask As New Global.DevExpress.XtraEditors.Mask.MaskProperties
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        Public Property ValidateOnEnterKey As Boolean

        Public Property MaxLength As Integer
            Get
                Return If(TypeOf OwnerEdit Is TextBox, DirectCast(OwnerEdit, TextBox).MaxLength, 0)
            End Get
            Set(ByVal value As Integer)
                ' Zero or less becomes 32767, so reading MaxLength back gives 32767, where
                ' DevExpress keeps 0, meaning no limit.
                If TypeOf OwnerEdit Is TextBox Then DirectCast(OwnerEdit, TextBox).MaxLength = If(value <= 0, 32767, value)
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return If(TypeOf OwnerEdit Is TextBox, DirectCast(OwnerEdit, TextBox).PasswordChar, Nothing)
            End Get
            Set(ByVal value As Char)
                If TypeOf OwnerEdit Is TextBox Then DirectCast(OwnerEdit, TextBox).PasswordChar = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Property TextEditStyle As TextEditStyles = TextEditStyles.Standard

        ''' <summary>A new editor has one button, an ellipsis (a pop-up editor's opens its list), as DevExpress makes it.</summary>
        Public Sub New()
            Buttons.DefaultButton = New EditorButton(If(TypeOf Me Is RepositoryItemPopupBase, ButtonPredefines.Combo, ButtonPredefines.Ellipsis))
            Buttons.Add(Buttons.DefaultButton)
        End Sub
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit

        Public Property PopupSizeable As Boolean = True
        Public Property ShowPopupCloseButton As Boolean = True
        Public Property CloseOnLostFocus As Boolean = True
        Public Property CloseOnOuterMouseClick As Boolean = True
    End Class

    ''' <summary>The items of a combo box: any objects, shown by their text.</summary>
    Public Class ComboBoxItemCollection
        Inherits CollectionBase
        Friend Event Cleared()
        Friend Event Changed()

        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return List(index)
            End Get
        End Property

        Public Function Add(ByVal item As Object) As Integer
            Return List.Add(item)
        End Function

        Public Sub AddRange(ByVal items As Object())
            For Each value In items
                List.Add(value)
            Next
        End Sub

        Public Sub Remove(ByVal item As Object)
            List.Remove(item)
        End Sub

        Public Function IndexOf(ByVal item As Object) As Integer
            Return List.IndexOf(item)
        End Function

        Protected Overrides Sub OnClearComplete()
            RaiseEvent Cleared()
            RaiseEvent Changed()
        End Sub

        Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
            RaiseEvent Changed()
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase

        Public ReadOnly Property Items As New ComboBoxItemCollection
        Public Property Sorted As Boolean
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Public Property MinValue As Date
        Public Property MaxValue As Date
        Public Property ShowToday As Boolean = True
        Public Property UseParentBackground As Boolean
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemPopupBase

        Private _popupControl As PopupContainerControl

        Public Property PopupControl As PopupContainerControl
            Get
                Return _popupControl
            End Get
            Set(ByVal value As PopupContainerControl)
                _popupControl = value
                If value IsNot Nothing Then value.Visible = False
            End Set
        End Property
    End Class

    Public Class RepositoryItemCheckedComboBoxEdit
        Inherits RepositoryItemPopupBase

        Public ReadOnly Property Items As New CheckedListBoxItemCollection
        Public Property SelectAllItemVisible As Boolean = True
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public Property Caption As String
            Get
                ' With no owner control the caption is dropped and reads back as empty, whereas a
                ' DevExpress item stores it.
                Return If(OwnerEdit Is Nothing, "", OwnerEdit.Text)
            End Get
            Set(ByVal value As String)
                If OwnerEdit IsNot Nothing Then OwnerEdit.Text = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Public ReadOnly Property Items As New RadioGroupItemCollection
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Public Property PercentView As Boolean = True
        Public Property ShowTitle As Boolean
        Public Property StartColor As Color
        Public Property EndColor As Color

        ''' <summary>
        ''' With no owner ProgressBar, DirectCast gives Nothing, so Maximum, Minimum and Step throw
        ''' here, where a DevExpress item keeps these values itself.
        ''' </summary>
        Private ReadOnly Property Bar As ProgressBar
            Get
                Return DirectCast(OwnerEdit, ProgressBar)
            End Get
        End Property

        Public Property Maximum As Integer
            Get
                Return Bar.Maximum
            End Get
            Set(ByVal value As Integer)
                Bar.Maximum = value
            End Set
        End Property

        Public Property Minimum As Integer
            Get
                Return Bar.Minimum
            End Get
            Set(ByVal value As Integer)
                Bar.Minimum = value
            End Set
        End Property

        Public Property [Step] As Integer
            Get
                Return Bar.Step
            End Get
            Set(ByVal value As Integer)
                Bar.Step = value
            End Set
        End Property
    End Class

End Namespace
