' Stand-in for DevExpress WinForms (DevExpress.XtraNavBar), written from the program's callers: a
' navigation bar of groups, each a header button, under which the active group's item links are shown
' as links. A click on a header makes that group active (ActiveGroupChanged); a click on a link raises
' the item's LinkClicked.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevExpress.XtraNavBar

    Public Class NavBarItem
        Inherits Component

        Public Property Caption As String = ""
        Public Property Name As String = ""

        Public Event LinkClicked As NavBarLinkEventHandler

        Friend Sub OnLinkClicked(ByVal link As NavBarItemLink)
            RaiseEvent LinkClicked(Me, New NavBarLinkEventArgs(link))
        End Sub
    End Class

    Public Class NavBarItemLink
        Public ReadOnly Property Item As NavBarItem

        Public Sub New(ByVal item As NavBarItem)
            Me.Item = item
        End Sub
    End Class

    Public Class NavBarLinkEventArgs
        Inherits EventArgs
        Public ReadOnly Property Link As NavBarItemLink

        Public Sub New(ByVal link As NavBarItemLink)
            Me.Link = link
        End Sub
    End Class

    Public Delegate Sub NavBarLinkEventHandler(ByVal sender As Object, ByVal e As NavBarLinkEventArgs)

    Public Class NavBarGroupEventArgs
        Inherits EventArgs
        Public ReadOnly Property Group As NavBarGroup

        Public Sub New(ByVal group As NavBarGroup)
            Me.Group = group
        End Sub
    End Class

    Public Delegate Sub NavBarGroupEventHandler(ByVal sender As Object, ByVal e As NavBarGroupEventArgs)

    ''' <summary>A list that tells its navigation bar when it grows.</summary>
    Public Class NavBarCollection(Of T)
        Inherits List(Of T)
        Friend Event Changed()

        ''' <summary>
        ''' Only AddRange raises Changed in this stub. Groups or links added with List's Add, Insert
        ''' or Remove are not shown until the next layout, whereas a DevExpress collection updates
        ''' the bar on any change.
        ''' </summary>
        Public Overloads Sub AddRange(ByVal items As T())
            MyBase.AddRange(items)
            RaiseEvent Changed()
        End Sub
    End Class

    Public Class NavBarGroup
        Inherits Component

        Public Property Caption As String = ""
        Public Property Name As String = ""
        ''' <summary>
        ''' Expanded is only stored here: the stub lays out links for the active group alone, while
        ''' in DevExpress the property opens or closes the group.
        ''' </summary>
        Public Property Expanded As Boolean
        Public ReadOnly Property ItemLinks As New NavBarCollection(Of NavBarItemLink)
    End Class

    Public Class NavBarControl
        Inherits Panel

        Private WithEvents _groups As New NavBarCollection(Of NavBarGroup)
        Private _activeGroup As NavBarGroup
        Private ReadOnly _watched As New List(Of NavBarGroup)

        Public ReadOnly Property Items As New NavBarCollection(Of NavBarItem)
        Public Event ActiveGroupChanged As NavBarGroupEventHandler

        Public Sub New()
            AutoScroll = True
            BackColor = SystemColors.Window
        End Sub

        Public ReadOnly Property Groups As NavBarCollection(Of NavBarGroup)
            Get
                Return _groups
            End Get
        End Property

        Public Property ActiveGroup As NavBarGroup
            Get
                Return _activeGroup
            End Get
            Set(ByVal value As NavBarGroup)
                If value Is _activeGroup Then Return
                _activeGroup = value
                ShowGroups()
                RaiseEvent ActiveGroupChanged(Me, New NavBarGroupEventArgs(value))
            End Set
        End Property

        ''' <summary>Lays out a header button for each group and a link for each item link of the active group.</summary>
        Private Sub ShowGroups() Handles _groups.Changed
            For Each group In _groups
                If Not _watched.Contains(group) Then
                    _watched.Add(group)
                    AddHandler group.ItemLinks.Changed, AddressOf ShowGroups
                End If
            Next
            SuspendLayout()
            While Controls.Count > 0
                Controls(0).Dispose()
            End While
            Dim top = 0
            For Each group In _groups
                Dim chosen = group
                Dim header As New Button With {.Text = group.Caption, .Location = New Point(0, top), .Width = ClientSize.Width, .Height = 26, .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right, .FlatStyle = FlatStyle.Flat, .BackColor = SystemColors.Control, .Font = New Font(Font, FontStyle.Bold)}
                AddHandler header.Click, Sub() ActiveGroup = chosen
                Controls.Add(header)
                top += header.Height
                If group Is _activeGroup Then
                    For Each itemLink In group.ItemLinks
                        Dim clicked = itemLink
                        Dim link As New LinkLabel With {.Text = itemLink.Item.Caption, .Location = New Point(12, top + 3), .AutoSize = True}
                        AddHandler link.LinkClicked, Sub() clicked.Item.OnLinkClicked(clicked)
                        Controls.Add(link)
                        top += 22
                    Next
                    top += 4
                End If
            Next
            ResumeLayout()
        End Sub
    End Class

End Namespace
