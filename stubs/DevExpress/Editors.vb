' Stand-in for DevExpress WinForms (DevExpress.XtraEditors text editors), written from the program's
' callers. Each editor is a Windows Forms TextBox: TextEdit, MemoEdit and SpinEdit as they are,
' ButtonEdit with its buttons inside the box, and the pop-up editors (ComboBoxEdit, DateEdit,
' CheckedComboBoxEdit, PopupContainerEdit) with a list, calendar or panel that opens under the box
' while the box keeps the focus. EditValue, Text, SelectedIndex and DateTime stay in step.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Class TextEdit
        Inherits TextBox

        Private ReadOnly _properties As RepositoryItemTextEdit
        Private _toolTip As String = ""

        Public Property EnterMoveNextControl As Boolean
        Public Property ToolTipController As ToolTipController
        Public Property ToolTipIconType As ToolTipIconType
        Public Property ToolTipTitle As String = ""

        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler

        Public Sub New()
            Me.New(New RepositoryItemTextEdit)
        End Sub

        Protected Friend Sub New(ByVal properties As RepositoryItemTextEdit)
            _properties = properties
            properties.SetOwner(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _properties
            End Get
        End Property

        ''' <summary>An editor keeps the width it is given where a tool strip sizes it (Mono's TextBox asks for 4 pixels).</summary>
        Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
            Return New Size(Width, MyBase.GetPreferredSize(proposedSize).Height)
        End Function

        ''' <summary>
        ''' EditValue is the text here, so a number or other object set into it comes back as its
        ''' string, and only a set of EditValue raises EditValueChanging; DevExpress keeps the
        ''' object assigned and raises EditValueChanging, which can cancel the change, for typed
        ''' changes too.
        ''' </summary>
        Public Overridable Property EditValue As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                If Not AllowChange(Text, value) Then Return
                Text = If(value Is Nothing, "", value.ToString())
            End Set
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

        ''' <summary>Raises EditValueChanging; False when a handler cancels the change.</summary>
        Protected Function AllowChange(ByVal oldValue As Object, ByVal newValue As Object) As Boolean
            If Properties.IsLoading Then Return True
            Dim e As New ChangingEventArgs(oldValue, newValue)
            RaiseEvent EditValueChanging(Me, e)
            Return Not e.Cancel
        End Function

        Protected Sub RaiseEditValueChanged()
            If Not Properties.IsLoading Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If _properties Is Nothing OrElse Not _properties.IsLoading Then MyBase.OnTextChanged(e)
            If _properties IsNot Nothing Then OnTextEdited()
        End Sub

        ''' <summary>The text changed, by the user or the program; a plain text editor's value is its text.</summary>
        Protected Overridable Sub OnTextEdited()
            RaiseEditValueChanged()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If EnterMoveNextControl AndAlso e.KeyCode = Keys.Enter AndAlso Not e.Handled AndAlso Parent IsNot Nothing Then
                Parent.SelectNextControl(Me, True, True, True, True)
                e.Handled = True
            End If
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            Multiline = True
            AcceptsReturn = True
            ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        End Sub
    End Class

    ''' <summary>
    ''' No spin buttons, stepping keys or numeric value here: EditValue is the inherited text,
    ''' whereas DevExpress's SpinEdit holds a Decimal and shows up and down buttons.
    ''' </summary>
    Public Class SpinEdit
        Inherits TextEdit

        ' A spin editor shows its value, 0 until one is set.
        Public Sub New()
            Text = "0"
        End Sub
    End Class

    ''' <summary>A text box with the editor's buttons on its right; pressing one raises ButtonClick.</summary>
    Public Class ButtonEdit
        Inherits TextEdit

        Private WithEvents _buttons As EditorButtonCollection
        Private ReadOnly _shown As New List(Of Button)

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            Me.New(New RepositoryItemButtonEdit)
        End Sub

        Protected Friend Sub New(ByVal properties As RepositoryItemButtonEdit)
            MyBase.New(properties)
            _buttons = properties.Buttons
            ShowButtons()
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Private Sub ShowButtons() Handles _buttons.Changed
            For Each b In _shown
                Controls.Remove(b)
            Next
            _shown.Clear()
            For Each editorButton In Properties.Buttons
                Dim pressed = editorButton
                Dim b As New EditorButtonControl With {.Dock = DockStyle.Right, .Width = 17, .TabStop = False, .Cursor = Cursors.Default, .FlatStyle = FlatStyle.Flat}
                b.FlatAppearance.BorderSize = 0
                AddHandler b.Paint, If(pressed.Kind = ButtonPredefines.Ellipsis, New PaintEventHandler(AddressOf PaintDots), AddressOf PaintArrow)
                AddHandler b.Click, Sub() OnButtonPressed(pressed)
                _shown.Add(b)
                Controls.Add(b)
            Next
        End Sub

        Private Shared Sub PaintArrow(ByVal sender As Object, ByVal e As PaintEventArgs)
            Dim r = DirectCast(sender, Control).ClientRectangle
            Dim x = r.Width \ 2, y = r.Height \ 2
            e.Graphics.FillPolygon(SystemBrushes.ControlText, New Point() {New Point(x - 4, y - 2), New Point(x + 4, y - 2), New Point(x, y + 2)})
        End Sub

        Private Shared Sub PaintDots(ByVal sender As Object, ByVal e As PaintEventArgs)
            Dim r = DirectCast(sender, Control).ClientRectangle
            For i = -1 To 1
                e.Graphics.FillRectangle(SystemBrushes.ControlText, r.Width \ 2 + i * 4 - 1, r.Height \ 2, 2, 2)
            Next
        End Sub

        Protected Overridable Sub OnButtonPressed(ByVal button As EditorButton)
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(button))
        End Sub

        ''' <summary>A button that a click does not focus, so the box keeps the focus.</summary>
        Private Class EditorButtonControl
            Inherits Button

            Public Sub New()
                SetStyle(ControlStyles.Selectable, False)
            End Sub
        End Class
    End Class

    ''' <summary>
    ''' An editor whose pop-up opens under the box, on the form. The box keeps the focus while the pop-up is
    ''' open: Up and Down move in it, Enter takes its choice, Escape closes it.
    ''' </summary>
    Public MustInherit Class PopupBaseEdit
        Inherits ButtonEdit

        Private _popup As Control
        Private _keyTaken As Boolean

        Protected Friend Sub New(ByVal properties As RepositoryItemPopupBase)
            MyBase.New(properties)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupBase
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemPopupBase)
            End Get
        End Property

        Protected ReadOnly Property IsPopupOpen As Boolean
            Get
                Return _popup IsNot Nothing AndAlso _popup.Visible
            End Get
        End Property

        ''' <summary>The control shown as the pop-up, filled with the editor's current items and value.</summary>
        Protected MustOverride Function PreparePopup() As Control

        ''' <summary>Enter or a click in the pop-up: take its choice as the editor's value.</summary>
        Protected Overridable Sub AcceptPopup()
        End Sub

        Protected Overridable Sub PopupKey(ByVal key As Keys)
        End Sub

        ''' <summary>
        ''' The pop-up is made a child control of the form, so it is clipped to the form's client
        ''' area and an editor on no form opens none; DevExpress shows its pop-ups in a window of
        ''' their own.
        ''' </summary>
        Public Sub ShowPopup()
            Dim form = FindForm()
            If form Is Nothing OrElse IsPopupOpen Then Return
            _popup = PreparePopup()
            If _popup Is Nothing Then Return
            If _popup.Parent IsNot form Then form.Controls.Add(_popup)
            Dim below = form.PointToClient(PointToScreen(New Point(0, Height)))
            If below.Y + _popup.Height > form.ClientSize.Height AndAlso below.Y - Height - _popup.Height >= 0 Then below.Y -= Height + _popup.Height
            _popup.Location = below
            _popup.Visible = True
            _popup.BringToFront()
        End Sub

        Public Sub ClosePopup()
            If _popup IsNot Nothing Then _popup.Visible = False
        End Sub

        Protected Sub CloseAndAccept()
            AcceptPopup()
            ClosePopup()
        End Sub

        ''' <summary>A click on the button is a click on the editor too: its Click (where forms fill their lists) comes before the pop-up opens.</summary>
        Protected Overrides Sub OnButtonPressed(ByVal button As EditorButton)
            If IsPopupOpen Then
                ClosePopup()
            Else
                MyBase.OnClick(EventArgs.Empty)
                ShowPopup()
            End If
            If CanFocus Then Focus()
            MyBase.OnButtonPressed(button)
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            If Properties.TextEditStyle <> TextEditStyles.Standard Then ShowPopup()
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            If IsPopupOpen AndAlso (keyData = Keys.Enter OrElse keyData = Keys.Escape) Then Return True
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            _keyTaken = False
            If IsPopupOpen Then
                Select Case e.KeyCode
                    Case Keys.Escape
                        ClosePopup()
                        e.Handled = True
                        _keyTaken = True
                        Return
                    Case Keys.Enter
                        CloseAndAccept()
                        e.Handled = True
                        _keyTaken = True
                        Return
                    Case Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown
                        PopupKey(e.KeyCode)
                        e.Handled = True
                        Return
                End Select
            ElseIf e.Alt AndAlso e.KeyCode = Keys.Down Then
                ShowPopup()
                e.Handled = True
                Return
            End If
            MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>The Enter or Escape that closed the pop-up is not handed on as a key press.</summary>
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If _keyTaken AndAlso (e.KeyChar = ChrW(13) OrElse e.KeyChar = ChrW(27)) Then
                _keyTaken = False
                e.Handled = True
                Return
            End If
            MyBase.OnKeyPress(e)
            If Properties.TextEditStyle <> TextEditStyles.Standard AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf CloseIfFocusLeft))
        End Sub

        Private Sub CloseIfFocusLeft()
            If IsPopupOpen AndAlso Properties.CloseOnLostFocus AndAlso Not ContainsFocus AndAlso Not _popup.ContainsFocus Then ClosePopup()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso _popup IsNot Nothing AndAlso Not TypeOf _popup Is PopupContainerControl Then _popup.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A list of items that never takes the focus, drawn under a pop-up editor.</summary>
    Friend Class PopupList
        Inherits Control

        ''' <summary>
        ''' The list shows at most ten rows whatever the editor's settings, whereas DevExpress takes
        ''' the row count from the repository item's DropDownRows property.
        ''' </summary>
        Friend Const VisibleRows As Integer = 10
        Private ReadOnly _bar As New VScrollBar With {.Dock = DockStyle.Right, .TabStop = False}
        Private _items As IList = New ArrayList
        Private _top As Integer
        Private _pointer As Point
        Friend Index As Integer = -1
        Friend Event Chosen()

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = SystemColors.Window
            Visible = False
            AddHandler _bar.ValueChanged, Sub()
                                              _top = _bar.Value
                                              Invalidate()
                                          End Sub
            Controls.Add(_bar)
        End Sub

        Private ReadOnly Property RowHeight As Integer
            Get
                Return Font.Height + 3
            End Get
        End Property

        Friend Sub Fill(ByVal items As IList, ByVal index As Integer, ByVal width As Integer)
            _items = items
            Me.Index = index
            ' The pointer where the list opens picks no row: the window shown under it moves nothing.
            _pointer = MousePosition
            Dim rows = Math.Max(1, Math.Min(items.Count, VisibleRows))
            Size = New Size(width, rows * RowHeight + 2)
            _bar.Visible = items.Count > VisibleRows
            _bar.Maximum = Math.Max(0, items.Count - 1)
            _bar.LargeChange = VisibleRows
            _top = 0
            _bar.Value = 0
            MoveBy(0)
        End Sub

        Friend Sub MoveBy(ByVal delta As Integer)
            If _items.Count = 0 Then Return
            Index = Math.Max(0, Math.Min(_items.Count - 1, Index + delta))
            If Index < _top Then _top = Index
            If Index >= _top + VisibleRows Then _top = Index - VisibleRows + 1
            If _bar.Visible Then _bar.Value = Math.Min(_top, _bar.Maximum)
            Invalidate()
        End Sub

        Private Function RowAt(ByVal y As Integer) As Integer
            Dim row = _top + (y - 1) \ RowHeight
            Return If(row >= 0 AndAlso row < _items.Count, row, -1)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim width = ClientSize.Width - If(_bar.Visible, _bar.Width, 0)
            For row = _top To Math.Min(_items.Count, _top + VisibleRows) - 1
                Dim r As New Rectangle(1, 1 + (row - _top) * RowHeight, width - 2, RowHeight)
                Dim fore = ForeColor
                If row = Index Then
                    e.Graphics.FillRectangle(SystemBrushes.Highlight, r)
                    fore = SystemColors.HighlightText
                End If
                Dim item = _items(row)
                TextRenderer.DrawText(e.Graphics, If(item Is Nothing, "", item.ToString()), Font, r, fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
            Next
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If MousePosition = _pointer Then Return
            Dim row = RowAt(e.Y)
            If row >= 0 AndAlso row <> Index Then
                Index = row
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim row = RowAt(e.Y)
            If row >= 0 Then
                Index = row
                RaiseEvent Chosen()
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If _bar.Visible Then _bar.Value = Math.Max(0, Math.Min(_bar.Maximum - VisibleRows + 1, _top - Math.Sign(e.Delta) * 3))
        End Sub
    End Class

    ''' <summary>
    ''' A combo box: the value is any object, shown by its text. SelectedIndex is the value's place in
    ''' Properties.Items; typing a text that an item shows selects that item.
    ''' </summary>
    Public Class ComboBoxEdit
        Inherits PopupBaseEdit

        Private _value As Object
        Private _lastIndex As Integer = -1
        Private WithEvents _list As PopupList
        Private WithEvents _items As ComboBoxItemCollection

        Public Event SelectedIndexChanged As EventHandler
        Public Event SelectedValueChanged As EventHandler

        Public Sub New()
            MyBase.New(New RepositoryItemComboBox)
            _items = Properties.Items
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return _value
            End Get
            Set(ByVal value As Object)
                If Not AllowChange(_value, value) Then Return
                _value = value
                Text = If(value Is Nothing, "", value.ToString())
                CheckIndex()
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return If(_value Is Nothing, -1, Properties.Items.IndexOf(_value))
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then
                    EditValue = Nothing
                ElseIf value < Properties.Items.Count Then
                    EditValue = Properties.Items(value)
                End If
            End Set
        End Property

        Protected Overrides Sub OnTextEdited()
            If _value Is Nothing OrElse _value.ToString() <> Text Then
                _value = If(Text = "", Nothing, Text)
                For Each item In Properties.Items
                    If item IsNot Nothing AndAlso item.ToString() = Text Then
                        _value = item
                        Exit For
                    End If
                Next
            End If
            CheckIndex()
            MyBase.OnTextEdited()
        End Sub

        Private Sub CheckIndex()
            Dim index = SelectedIndex
            If IsPopupOpen Then
                _list.Index = index
                _list.Invalidate()
            End If
            If index = _lastIndex Then Return
            _lastIndex = index
            If Properties.IsLoading Then Return
            RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            RaiseEvent SelectedValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub ItemsCleared() Handles _items.Cleared
            _lastIndex = -1
        End Sub

        ''' <summary>Items filled in while the list is open (a Click that loads them after GotFocus opened it) show in it.</summary>
        Private Sub ItemsChanged() Handles _items.Changed
            If IsPopupOpen Then _list.Fill(Properties.Items, SelectedIndex, Width)
        End Sub

        Protected Overrides Function PreparePopup() As Control
            If _list Is Nothing Then _list = New PopupList
            _list.Font = Font
            _list.Fill(Properties.Items, SelectedIndex, Width)
            Return _list
        End Function

        Protected Overrides Sub PopupKey(ByVal key As Keys)
            _list.MoveBy(If(key = Keys.Up, -1, If(key = Keys.Down, 1, If(key = Keys.PageUp, -PopupList.VisibleRows, PopupList.VisibleRows))))
        End Sub

        Protected Overrides Sub AcceptPopup()
            If _list.Index >= 0 AndAlso _list.Index < Properties.Items.Count Then SelectedIndex = _list.Index
        End Sub

        Private Sub ListChosen() Handles _list.Chosen
            CloseAndAccept()
        End Sub
    End Class

    ''' <summary>A date editor: EditValue is a Date or Nothing, DateTime the date (Date.MinValue when empty).</summary>
    Public Class DateEdit
        Inherits PopupBaseEdit

        Private _value As Object
        Private _showing As Boolean
        Private WithEvents _calendar As PopupCalendar

        Public Event DateTimeChanged As EventHandler

        Public Sub New()
            MyBase.New(New RepositoryItemDateEdit)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return _value
            End Get
            Set(ByVal value As Object)
                If value Is DBNull.Value OrElse (TypeOf value Is String AndAlso CStr(value) = "") Then value = Nothing
                If value IsNot Nothing Then value = CDate(value)
                If Not AllowChange(_value, value) Then Return
                SetValue(value)
                ShowValue()
            End Set
        End Property

        Public Property DateTime As Date
            Get
                Return If(_value Is Nothing, Date.MinValue, CDate(_value))
            End Get
            Set(ByVal value As Date)
                EditValue = value
            End Set
        End Property

        Private Sub SetValue(ByVal value As Object)
            If Object.Equals(_value, value) Then Return
            _value = value
            If Not Properties.IsLoading Then RaiseEvent DateTimeChanged(Me, EventArgs.Empty)
            RaiseEditValueChanged()
        End Sub

        ''' <summary>The display format: the mask when it serves as one, else the display format, else the short date.</summary>
        Private Function DisplayText() As String
            If _value Is Nothing Then Return ""
            Dim format = Properties.DisplayFormat.FormatString
            If Properties.Mask.UseMaskAsDisplayFormat AndAlso Properties.Mask.EditMask <> "" Then format = Properties.Mask.EditMask
            Return CDate(_value).ToString(If(format = "", "d", format))
        End Function

        Private Sub ShowValue()
            _showing = True
            Text = DisplayText()
            _showing = False
        End Sub

        Protected Overrides Sub OnTextEdited()
            If _showing Then Return
            Dim typed As Date
            If Text.Trim() = "" Then
                SetValue(Nothing)
            ElseIf Date.TryParse(Text, typed) Then
                SetValue(typed)
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            ShowValue()
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            ShowValue()
        End Sub

        ''' <summary>
        ''' Typing edits the shown date in place, as a masked date box does: a digit overwrites the digit at the
        ''' caret, the caret stepping over the separators before it; a separator steps over the one at the caret.
        ''' An empty box starts from today's date, which the keys then overwrite.
        ''' </summary>
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse [ReadOnly] OrElse Char.IsControl(e.KeyChar) OrElse Char.IsLetter(e.KeyChar) Then Return
            If Text = "" Then EditValue = Date.Today : [Select](0, 0)
            Dim At = SelectionStart
            If Char.IsDigit(e.KeyChar) Then
                Do While At < Text.Length AndAlso Not Char.IsLetterOrDigit(Text(At))
                    At += 1
                Loop
                If At < Text.Length AndAlso Char.IsDigit(Text(At)) Then
                    Text = Text.Remove(At, 1).Insert(At, e.KeyChar)
                    At += 1
                End If
            ElseIf At < Text.Length AndAlso Not Char.IsLetterOrDigit(Text(At)) Then
                At += 1
            End If
            [Select](At, 0)
            e.Handled = True
        End Sub

        Protected Overrides Function PreparePopup() As Control
            If _calendar Is Nothing Then _calendar = New PopupCalendar
            _calendar.ShowToday = Properties.ShowToday
            _calendar.SetDate(If(_value Is Nothing, Date.Today, CDate(_value)))
            Return _calendar
        End Function

        Protected Overrides Sub PopupKey(ByVal key As Keys)
            Dim days = If(key = Keys.Up, -7, If(key = Keys.Down, 7, If(key = Keys.PageUp, -30, 30)))
            _calendar.SetDate(_calendar.SelectionStart.AddDays(days))
        End Sub

        Protected Overrides Sub AcceptPopup()
            EditValue = _calendar.SelectionStart.Date
        End Sub

        Private Sub CalendarDateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles _calendar.DateSelected
            CloseAndAccept()
        End Sub

        Private Class PopupCalendar
            Inherits MonthCalendar

            Public Sub New()
                SetStyle(ControlStyles.Selectable, False)
                MaxSelectionCount = 1
                Visible = False
            End Sub
        End Class
    End Class

    ''' <summary>A combo box of check boxes; its text lists the checked items.</summary>
    Public Class CheckedComboBoxEdit
        Inherits PopupBaseEdit

        Private WithEvents _items As CheckedListBoxItemCollection
        Private _list As CheckedListBoxControl

        Public Sub New()
            MyBase.New(New RepositoryItemCheckedComboBoxEdit)
            _items = Properties.Items
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemCheckedComboBoxEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemCheckedComboBoxEdit)
            End Get
        End Property

        ''' <summary>
        ''' EditValue, being the text here, lists the checked items' descriptions joined by comma
        ''' and space, and setting it checks no item; in DevExpress EditValue joins the checked
        ''' items' values with the separator character, and setting it checks the items whose values
        ''' it names.
        ''' </summary>
        Private Sub ShowChecked(ByVal item As CheckedListBoxItem) Handles _items.CheckChanged
            Dim names As New List(Of String)
            For Each i In _items
                If i.CheckState = CheckState.Checked Then names.Add(i.ToString())
            Next
            Text = String.Join(", ", names)
        End Sub

        Protected Overrides Function PreparePopup() As Control
            If _list Is Nothing Then
                _list = New CheckedListBoxControl(_items) With {.Visible = False, .IntegralHeight = False}
                _list.SetSelectable(False)
            End If
            _list.Size = New Size(Width, Math.Max(1, Math.Min(_items.Count, PopupList.VisibleRows)) * _list.ItemHeight + 6)
            Return _list
        End Function

        Protected Overrides Sub PopupKey(ByVal key As Keys)
            If _list.Items.Count = 0 Then Return
            Dim delta = If(key = Keys.Up, -1, If(key = Keys.Down, 1, If(key = Keys.PageUp, -PopupList.VisibleRows, PopupList.VisibleRows)))
            _list.SelectedIndex = Math.Max(0, Math.Min(_list.Items.Count - 1, _list.SelectedIndex + delta))
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If IsPopupOpen AndAlso e.KeyChar = " "c AndAlso _list.SelectedIndex >= 0 Then
                Dim item = _items(_list.SelectedIndex)
                item.CheckState = If(item.CheckState = CheckState.Checked, CheckState.Unchecked, CheckState.Checked)
                e.Handled = True
                Return
            End If
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    ''' <summary>An editor whose pop-up is the PopupContainerControl named in Properties.PopupControl.</summary>
    Public Class PopupContainerEdit
        Inherits PopupBaseEdit

        Public Sub New()
            MyBase.New(New RepositoryItemPopupContainerEdit)
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupContainerEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemPopupContainerEdit)
            End Get
        End Property

        Protected Overrides Function PreparePopup() As Control
            Return Properties.PopupControl
        End Function
    End Class

End Namespace
