' Stand-in for DevExpress WinForms (DevExpress.XtraEditors.Controls, DevExpress.XtraEditors.Mask),
' written from the program's callers: the editors' buttons, items, styles, masks and event arguments.
' The collections tell the control that shows them when they change, so the control shows them at once.
Imports System.Collections.Generic
Imports System.Windows.Forms

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph = 0
        Ellipsis = 1
        Combo = 2
        DropDown = 13
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        DisableTextEditor = 1
        HideTextEditor = 2
    End Enum

    Public Enum BorderStyles
        [Default] = 0
        NoBorder = 1
        Office2003 = 8
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines = ButtonPredefines.Ellipsis

        Public Sub New()
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    ''' <summary>An editor's buttons: the default one its editor is made with, until the designer's list replaces it.</summary>
    Public Class EditorButtonCollection
        Inherits List(Of EditorButton)
        Friend Event Changed()
        Friend DefaultButton As EditorButton

        Public Overloads Sub AddRange(ByVal buttons As EditorButton())
            Remove(DefaultButton)
            MyBase.AddRange(buttons)
            RaiseEvent Changed()
        End Sub
    End Class

    Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String = ""

        Public Sub New(ByVal value As Object, ByVal description As String)
            Me.Value = value
            Me.Description = description
        End Sub
    End Class

    Public Class RadioGroupItemCollection
        Inherits List(Of RadioGroupItem)
        Friend Event Changed()

        Public Overloads Sub AddRange(ByVal items As RadioGroupItem())
            MyBase.AddRange(items)
            RaiseEvent Changed()
        End Sub
    End Class

    Public Class ListBoxItem
        Public Property Value As Object

        Public Sub New(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

    ''' <summary>An item of a checked list; its check state follows the list that shows it.</summary>
    Public Class CheckedListBoxItem
        Inherits ListBoxItem
        Friend Collection As CheckedListBoxItemCollection
        Private _checkState As CheckState

        Public Property Description As String

        Public Sub New(ByVal value As Object, ByVal description As String, ByVal checkState As CheckState)
            MyBase.New(value)
            Me.Description = description
            _checkState = checkState
        End Sub

        Public Property CheckState As CheckState
            Get
                Return _checkState
            End Get
            Set(ByVal value As CheckState)
                If _checkState = value Then Return
                _checkState = value
                If Collection IsNot Nothing Then Collection.OnCheckChanged(Me)
            End Set
        End Property

        Public Overrides Function ToString() As String
            If Description IsNot Nothing Then Return Description
            Return If(Value Is Nothing, "", Value.ToString())
        End Function
    End Class

    ''' <summary>
    ''' Only Add and Clear below raise Changed; removing or inserting through List's own methods
    ''' leaves the control that shows the list as it was, whereas the DevExpress collection reports
    ''' every change to its owner.
    ''' </summary>
    Public Class CheckedListBoxItemCollection
        Inherits List(Of CheckedListBoxItem)
        Friend Event Changed()
        Friend Event CheckChanged(ByVal item As CheckedListBoxItem)

        Friend Sub OnCheckChanged(ByVal item As CheckedListBoxItem)
            RaiseEvent CheckChanged(item)
        End Sub

        Public Overloads Function Add(ByVal value As Object) As Integer
            Return Add(New CheckedListBoxItem(value, Nothing, CheckState.Unchecked))
        End Function

        Public Overloads Function Add(ByVal value As Object, ByVal description As String) As Integer
            Return Add(New CheckedListBoxItem(value, description, CheckState.Unchecked))
        End Function

        ''' <summary>
        ''' In this overload and the next the enabled argument is ignored and the item stays open to
        ''' the user, whereas DevExpress makes an item added with enabled False one that cannot be
        ''' checked.
        ''' </summary>
        Public Overloads Function Add(ByVal value As Object, ByVal checkState As CheckState, ByVal enabled As Boolean) As Integer
            Return Add(New CheckedListBoxItem(value, Nothing, checkState))
        End Function

        Public Overloads Function Add(ByVal value As Object, ByVal description As String, ByVal checkState As CheckState, ByVal enabled As Boolean) As Integer
            Return Add(New CheckedListBoxItem(value, description, checkState))
        End Function

        Public Overloads Function Add(ByVal item As CheckedListBoxItem) As Integer
            item.Collection = Me
            MyBase.Add(item)
            RaiseEvent Changed()
            Return Count - 1
        End Function

        Public Overloads Sub Clear()
            MyBase.Clear()
            RaiseEvent Changed()
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton

        Public Sub New(ByVal button As EditorButton)
            Me.Button = button
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

    Public Class ChangingEventArgs
        Inherits System.ComponentModel.CancelEventArgs
        Public ReadOnly Property OldValue As Object
        Public Property NewValue As Object

        Public Sub New(ByVal oldValue As Object, ByVal newValue As Object)
            Me.OldValue = oldValue
            Me.NewValue = newValue
        End Sub
    End Class

    Public Delegate Sub ChangingEventHandler(ByVal sender As Object, ByVal e As ChangingEventArgs)

    Public Class ItemCheckEventArgs
        Inherits EventArgs
        Public ReadOnly Property State As CheckState

        Public Sub New(ByVal state As CheckState)
            Me.State = state
        End Sub
    End Class

    Public Delegate Sub ItemCheckEventHandler(ByVal sender As Object, ByVal e As ItemCheckEventArgs)

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None = 0
        DateTime = 1
        Numeric = 3
        RegEx = 4
    End Enum

    ''' <summary>The edit mask is kept as the program sets it; input is not checked against it.</summary>
    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType = MaskType.None
        Public Property BeepOnError As Boolean
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

End Namespace
