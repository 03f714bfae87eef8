' Stand-in for DevExpress WinForms (DevExpress.XtraTab), written from the program's callers: a tab
' control on the Windows Forms TabControl, whose pages can be hidden (PageVisible) and shown again in
' their place.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    Public Enum TabHeaderLocation
        Top = 0
    End Enum

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property HeaderActive As New AppearanceObject
        Public ReadOnly Property PageClient As New AppearanceObject
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private _headerLocation As TabHeaderLocation
        Private _pendingPage As XtraTabPage
        Private ReadOnly _allPages As New List(Of TabPage)

        Public Property PaintStyleName As String = ""
        Public Property ToolTipController As ToolTipController
        ''' <summary>
        ''' Appearance settings are only stored in this stub and change nothing drawn, whereas
        ''' DevExpress paints headers and pages with them.
        ''' </summary>
        Public ReadOnly Property AppearancePage As New PageAppearance

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(ByVal value As XtraTabPage)
                If TabPages.Contains(value) Then SelectedTab = value Else _pendingPage = value
            End Set
        End Property

        ''' <summary>The index counts hidden pages too, in the order the pages were added.</summary>
        Public Property SelectedTabPageIndex As Integer
            Get
                Return _allPages.IndexOf(SelectedTab)
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < _allPages.Count AndAlso TabPages.Contains(_allPages(value)) Then SelectedTab = _allPages(value)
            End Set
        End Property

        Public Property HeaderLocation As TabHeaderLocation
            Get
                Return _headerLocation
            End Get
            Set(ByVal value As TabHeaderLocation)
                _headerLocation = value
                Alignment = CType(value, TabAlignment)
            End Set
        End Property

        ''' <summary>A page chosen before it was added is selected once it is added.</summary>
        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is TabPage AndAlso Not _allPages.Contains(e.Control) Then _allPages.Add(DirectCast(e.Control, TabPage))
            If e.Control Is _pendingPage Then
                _pendingPage = Nothing
                SelectedTab = DirectCast(e.Control, TabPage)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraTabPage
        Inherits TabPage

        Private _hiddenFrom As TabControl
        Private _hiddenAt As Integer

        Public ReadOnly Property Appearance As New PageAppearance

        Public Property Tooltip As String
            Get
                Return ToolTipText
            End Get
            Set(ByVal value As String)
                ToolTipText = value
            End Set
        End Property

        ''' <summary>A hidden page leaves its tab control and comes back at the same place.</summary>
        Public Property PageVisible As Boolean
            Get
                Return _hiddenFrom Is Nothing
            End Get
            Set(ByVal value As Boolean)
                If value = PageVisible Then Return
                If value Then
                    _hiddenFrom.TabPages.Insert(Math.Min(_hiddenAt, _hiddenFrom.TabPages.Count), Me)
                    _hiddenFrom = Nothing
                Else
                    Dim owner = TryCast(Parent, TabControl)
                    If owner Is Nothing Then Return
                    _hiddenAt = owner.TabPages.IndexOf(Me)
                    ' This stub takes a hidden page out of TabPages, so counts and indexes there
                    ' shift while it is hidden; in DevExpress a hidden page stays in TabPages.
                    owner.TabPages.Remove(Me)
                    _hiddenFrom = owner
                End If
            End Set
        End Property
    End Class

End Namespace
