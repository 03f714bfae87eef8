' Stand-in for DevExpress WinForms (DevExpress.XtraEditors forms, buttons, labels, groups, lists and
' the rest; DevExpress.XtraEditors.DXErrorProvider), written from the program's callers. Each is the
' Windows Forms control it is like: XtraForm a Form, SimpleButton a Button, LabelControl a Label,
' GroupControl a GroupBox, PanelControl a Panel, CheckEdit a CheckBox, the lists ListBoxes, the
' progress bar a ProgressBar, and XtraMessageBox shows a MessageBox and returns its DialogResult.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ''' <summary>
    ''' Each editor is the Windows Forms control it resembles, with Properties and Appearance
    ''' objects bound to it in its constructor so that their settings go onto the control.
    ''' RadioGroup draws its own radio buttons. CheckedListBoxControl copies its own item collection
    ''' into the base list, and a _syncing flag stops each side's change from echoing back to the
    ''' other.
    ''' </summary>
    Public Enum ImageLocation
        [Default] = 0
        MiddleCenter = 4
    End Enum

    Public Class XtraForm
        Inherits Form

        ''' <summary>
        ''' This appearance has no owner, so its BackColor and Font do not reach the form, unlike
        ''' DevExpress, where XtraForm paints with them.
        ''' </summary>
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel
    End Class

    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
        End Function
    End Class

    Public Class LabelControl
        Inherits Label

        Private ReadOnly _appearance As AppearanceObject
        Public Property LineVisible As Boolean
        Public Property LineColor As Color

        Public Sub New()
            AutoSize = True
            _appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property
    End Class

    Public Class SimpleButton
        Inherits Button

        Private ReadOnly _appearance As AppearanceObject
        Private _toolTip As String = ""
        Private _imageLocation As ImageLocation

        Public Sub New()
            _appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(ByVal value As String)
                _toolTip = value
                ToolTips.SetTip(Me, value)
            End Set
        End Property

        Public Property ImageLocation As ImageLocation
            Get
                Return _imageLocation
            End Get
            Set(ByVal value As ImageLocation)
                _imageLocation = value
                If value = ImageLocation.MiddleCenter Then ImageAlign = ContentAlignment.MiddleCenter Else ImageAlign = ContentAlignment.MiddleLeft
            End Set
        End Property
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        ''' <summary>
        ''' Neither appearance has an owner, so the panel and caption fonts and colours are kept
        ''' without reaching the GroupBox, unlike DevExpress.
        ''' </summary>
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceCaption As New AppearanceObject

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private _borderStyle As BorderStyles
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(ByVal value As BorderStyles)
                _borderStyle = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The panel that a PopupContainerEdit opens; hidden until then.</summary>
    Public Class PopupContainerControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Visible = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Private ReadOnly _properties As New RepositoryItemCheckEdit

        Public Sub New()
            _properties.SetOwner(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return _properties
            End Get
        End Property

        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            If Not _properties.IsLoading Then MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    ''' <summary>Radio buttons drawn for Properties.Items, one focusable control; the arrow keys and clicks choose.</summary>
    Public Class RadioGroup
        Inherits Control

        Private ReadOnly _properties As New RepositoryItemRadioGroup
        Private WithEvents _items As RadioGroupItemCollection
        Private _selectedIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.Selectable Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            TabStop = True
            _properties.SetOwner(Me)
            _items = _properties.Items
        End Sub

        Public ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return _properties
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return _selectedIndex
            End Get
            Set(ByVal value As Integer)
                If value = _selectedIndex OrElse value < -1 OrElse value >= _items.Count Then Return
                _selectedIndex = value
                Invalidate()
                If Not _properties.IsLoading Then RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' The edit value starts empty, so the first item whose value is empty is the one selected.
        ''' </summary>
        Private Sub ItemsChanged() Handles _items.Changed
            If _selectedIndex = -1 Then
                For i = 0 To _items.Count - 1
                    If _items(i).Value Is Nothing Then _selectedIndex = i : Exit For
                Next
            End If
            Invalidate()
        End Sub

        ''' <summary>Items side by side when the control is wide and low, else one under another.</summary>
        Private Function ItemBounds(ByVal index As Integer) As Rectangle
            Dim count = Math.Max(1, _items.Count)
            Dim r = ClientRectangle
            r.Inflate(-2, -2)
            If r.Width > r.Height * 2 Then
                Dim w = r.Width \ count
                Return New Rectangle(r.X + index * w, r.Y, w, r.Height)
            End If
            Dim h = r.Height \ count
            Return New Rectangle(r.X, r.Y + index * h, r.Width, h)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For i = 0 To _items.Count - 1
                Dim r = ItemBounds(i)
                Dim state = If(i = _selectedIndex, ButtonState.Checked, ButtonState.Normal)
                If Not Enabled Then state = state Or ButtonState.Inactive
                ControlPaint.DrawRadioButton(e.Graphics, r.X + 2, r.Y + (r.Height - 13) \ 2, 13, 13, state)
                Dim textBounds As New Rectangle(r.X + 18, r.Y, r.Width - 18, r.Height)
                TextRenderer.DrawText(e.Graphics, _items(i).Description, Font, textBounds, If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                If Focused AndAlso i = _selectedIndex Then ControlPaint.DrawFocusRectangle(e.Graphics, textBounds)
            Next
            If Properties.BorderStyle <> BorderStyles.NoBorder Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If CanFocus Then Focus()
            If Properties.ReadOnly Then Return
            For i = 0 To _items.Count - 1
                If ItemBounds(i).Contains(e.Location) Then SelectedIndex = i
            Next
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            If keyData = Keys.Up OrElse keyData = Keys.Down OrElse keyData = Keys.Left OrElse keyData = Keys.Right Then Return True
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse Properties.ReadOnly OrElse _items.Count = 0 Then Return
            If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Left Then SelectedIndex = Math.Max(0, _selectedIndex - 1)
            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Right Then SelectedIndex = Math.Min(_items.Count - 1, _selectedIndex + 1)
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub
    End Class

    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Private _toolTip As String = ""
        Public ReadOnly Property Appearance As AppearanceObject

        Public Property ToolTip As String
            Get
                Return _toolTip
            End Get
            Set(ByVal value As String)
                _toolTip = value
                ToolTips.SetTip(Me, value)
            End Set
        End Property

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A list of check boxes whose Items hold a value, a description and a check state each; ItemCheck is
    ''' raised once the item's state has changed.
    ''' </summary>
    Public Class CheckedListBoxControl
        Inherits CheckedListBox
        Implements ISupportInitialize

        Private WithEvents _items As CheckedListBoxItemCollection
        Private _syncing As Boolean

        Public ReadOnly Property Appearance As AppearanceObject
        Public Shadows Event ItemCheck As Controls.ItemCheckEventHandler

        Public Sub New()
            Me.New(New CheckedListBoxItemCollection)
        End Sub

        Friend Sub New(ByVal items As CheckedListBoxItemCollection)
            Appearance = New AppearanceObject(Me)
            CheckOnClick = True
            _items = items
            ShowItems()
        End Sub

        Public Shadows ReadOnly Property Items As CheckedListBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property ItemCount As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Friend Sub SetSelectable(ByVal value As Boolean)
            SetStyle(ControlStyles.Selectable, value)
        End Sub

        Private Sub ShowItems() Handles _items.Changed
            _syncing = True
            MyBase.Items.Clear()
            For Each item In _items
                MyBase.Items.Add(item, item.CheckState)
            Next
            _syncing = False
        End Sub

        Private Sub ShowCheck(ByVal item As CheckedListBoxItem) Handles _items.CheckChanged
            Dim index = _items.IndexOf(item)
            If _syncing OrElse index < 0 OrElse index >= MyBase.Items.Count Then Return
            _syncing = True
            SetItemCheckState(index, item.CheckState)
            _syncing = False
        End Sub

        Protected Overrides Sub OnItemCheck(ByVal ice As System.Windows.Forms.ItemCheckEventArgs)
            MyBase.OnItemCheck(ice)
            If _syncing OrElse ice.Index >= _items.Count Then Return
            _syncing = True
            _items(ice.Index).CheckState = ice.NewValue
            _syncing = False
            RaiseEvent ItemCheck(Me, New Controls.ItemCheckEventArgs(ice.NewValue))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ProgressBarControl
        Inherits ProgressBar

        Private ReadOnly _properties As New RepositoryItemProgressBar

        Public Sub New()
            _properties.SetOwner(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return _properties
            End Get
        End Property

        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(ByVal value As Integer)
                Me.Value = Math.Max(Minimum, Math.Min(Maximum, value))
            End Set
        End Property
    End Class

    Public Class SplitContainerControl
        Inherits SplitContainer
        Implements ISupportInitialize

        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(ByVal value As Integer)
                SplitterDistance = value
            End Set
        End Property

        Private Sub BeginInitSplit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInitSplit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.DXErrorProvider

    Public Enum ErrorType
        Information = 2
    End Enum

    ''' <summary>An ErrorProvider that remembers the controls it marked, so that ClearErrors clears them all.</summary>
    Public Class DXErrorProvider
        Inherits ErrorProvider

        Private ReadOnly _marked As New List(Of Control)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Shadows Sub SetError(ByVal control As Control, ByVal text As String)
            MyBase.SetError(control, text)
            If text <> "" AndAlso Not _marked.Contains(control) Then _marked.Add(control)
        End Sub

        ''' <summary>
        ''' The error type is ignored, so every error shows ErrorProvider's single icon, where
        ''' DevExpress shows an information icon for ErrorType.Information.
        ''' </summary>
        Public Shadows Sub SetError(ByVal control As Control, ByVal text As String, ByVal errorType As ErrorType)
            SetError(control, text)
        End Sub

        Public Sub ClearErrors()
            For Each control In _marked
                MyBase.SetError(control, "")
            Next
            _marked.Clear()
        End Sub
    End Class

End Namespace
