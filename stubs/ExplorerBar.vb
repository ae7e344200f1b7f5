' Stand-in for vbAccelerator's acclExplorerBar control, a third-party control that cannot be had
' here. It shows its bars top to bottom, each a title that collapses and expands it, then its
' items, and raises ItemClick when a link or a check box is clicked.

Namespace vbAccelerator.Components.Controls

    Public Enum ExplorerBarState
        Expanded
        Collapsed
    End Enum

    Public Enum ExplorerBarDrawingStyle
        Standard
    End Enum

    Public Enum ExplorerBarMode
        [Default]
        Accordian
    End Enum

    Public Class acclExplorerBar
        Inherits Panel

        Public Event ItemClick(ByVal sender As Object, ByVal args As ExplorerBarItemClickEventArgs)

        Private ReadOnly m_Bars As ExplorerBars

        Public Property ImageList As ImageList
        ''' <summary>
        ''' Stored only: nothing in this stub reads these properties, so title images, tooltips,
        ''' animation, the gradient colours, the drawing style, accordion mode, Redraw and the focus
        ''' rectangle have no effect here. The vbAccelerator control uses them to draw and to
        ''' behave.
        ''' </summary>
        Public Property TitleImageList As ImageList
        Public Property ToolTip As ToolTip
        Public Property AnimateStateChanges As Boolean
        Public Property BackColorStart As Color
        Public Property BackColorEnd As Color
        Public Property DrawingStyle As ExplorerBarDrawingStyle
        Public Property Mode As ExplorerBarMode
        Public Property Redraw As Boolean
        Public Property ShowFocusRect As Boolean

        Public Sub New()
            m_Bars = New ExplorerBars(Me)
            AutoScroll = True
            BackColor = SystemColors.ControlDark
        End Sub

        Public ReadOnly Property Bars As ExplorerBars
            Get
                Return m_Bars
            End Get
        End Property

        Friend Sub LayoutBars()
            Dim y As Integer = 8
            Dim width As Integer = Math.Max(ClientSize.Width - 16, 40)
            SuspendLayout()
            Controls.Clear()
            For Each bar As ExplorerBar In m_Bars
                Dim title As Label = bar.TitleLabel
                title.Text = bar.Text
                title.Font = If(bar.Font, Font)
                title.SetBounds(8, y, width, title.Font.Height + 8)
                Controls.Add(title)
                y += title.Height
                If bar.State = ExplorerBarState.Expanded Then
                    For Each item As ExplorerBarItem In bar.Items
                        Dim ctl As Control = item.GetControl(Me)
                        If TypeOf item Is ExplorerBarControlHolderItem Then
                            ctl.Location = New Point(12, y + 2)
                        Else
                            ctl.SetBounds(12, y + 2, width - 8, ctl.Font.Height + 6)
                        End If
                        Controls.Add(ctl)
                        y += ctl.Height + 4
                    Next
                End If
                y += 10
            Next
            ResumeLayout()
        End Sub

        Friend Sub OnItemClick(ByVal item As ExplorerBarItem)
            RaiseEvent ItemClick(Me, New ExplorerBarItemClickEventArgs(item))
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            LayoutBars()
        End Sub
    End Class

    ''' <summary>The control's bars, in the order they show; each change is laid out at once.</summary>
    Public Class ExplorerBars
        Inherits CollectionBase

        Private ReadOnly m_Owner As acclExplorerBar

        Friend Sub New(ByVal owner As acclExplorerBar)
            m_Owner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As ExplorerBar
            Get
                Return CType(List(index), ExplorerBar)
            End Get
        End Property

        Public Sub Add(ByVal bar As ExplorerBar)
            bar.Owner = m_Owner
            List.Add(bar)
            m_Owner.LayoutBars()
        End Sub

        Public Sub InsertBefore(ByVal existing As ExplorerBar, ByVal bar As ExplorerBar)
            bar.Owner = m_Owner
            List.Insert(List.IndexOf(existing), bar)
            m_Owner.LayoutBars()
        End Sub

        Public Sub Remove(ByVal bar As ExplorerBar)
            List.Remove(bar)
            m_Owner.LayoutBars()
        End Sub
    End Class

    Public Class ExplorerBar
        Private m_Text As String = ""
        Private m_Font As Font
        Private m_State As ExplorerBarState = ExplorerBarState.Expanded
        Private ReadOnly m_Items As ExplorerBarItems
        Friend Owner As acclExplorerBar
        Friend ReadOnly TitleLabel As New Label

        Public Sub New()
            m_Items = New ExplorerBarItems(Me)
            TitleLabel.BackColor = SystemColors.Highlight
            TitleLabel.ForeColor = SystemColors.HighlightText
            TitleLabel.TextAlign = ContentAlignment.MiddleLeft
            TitleLabel.Cursor = Cursors.Hand
            AddHandler TitleLabel.Click, AddressOf TitleLabel_Click
        End Sub

        ''' <summary>Kept as the very String it is given, so callers may compare it by reference.</summary>
        Public Property Text As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                m_Text = value
                Relayout()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return m_Font
            End Get
            Set(ByVal value As Font)
                m_Font = value
                Relayout()
            End Set
        End Property

        Public Property State As ExplorerBarState
            Get
                Return m_State
            End Get
            Set(ByVal value As ExplorerBarState)
                m_State = value
                Relayout()
            End Set
        End Property

        Public ReadOnly Property Items As ExplorerBarItems
            Get
                Return m_Items
            End Get
        End Property

        Friend Sub Relayout()
            If Not Owner Is Nothing Then Owner.LayoutBars()
        End Sub

        Private Sub TitleLabel_Click(ByVal sender As Object, ByVal e As EventArgs)
            If m_State = ExplorerBarState.Expanded Then
                State = ExplorerBarState.Collapsed
            Else
                State = ExplorerBarState.Expanded
            End If
        End Sub
    End Class

    Public Class ExplorerBarItems
        Inherits CollectionBase

        Private ReadOnly m_Bar As ExplorerBar

        Friend Sub New(ByVal bar As ExplorerBar)
            m_Bar = bar
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As ExplorerBarItem
            Get
                Return CType(List(index), ExplorerBarItem)
            End Get
        End Property

        Public Sub Add(ByVal item As ExplorerBarItem)
            item.Bar = m_Bar
            List.Add(item)
            m_Bar.Relayout()
        End Sub
    End Class

    Public MustInherit Class ExplorerBarItem
        Private m_Text As String = ""
        Private m_Bar As ExplorerBar
        Protected ItemControl As Control

        Public Property Bar As ExplorerBar
            Get
                Return m_Bar
            End Get
            Friend Set(ByVal value As ExplorerBar)
                m_Bar = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                m_Text = value
                If Not ItemControl Is Nothing Then ItemControl.Text = ShownText()
            End Set
        End Property

        ''' <summary>The text as its control shows it.</summary>
        Protected Overridable Function ShownText() As String
            Return m_Text
        End Function

        Friend Function GetControl(ByVal owner As acclExplorerBar) As Control
            If ItemControl Is Nothing Then
                ItemControl = CreateItemControl(owner)
                ItemControl.Text = ShownText()
            End If
            Return ItemControl
        End Function

        Protected MustOverride Function CreateItemControl(ByVal owner As acclExplorerBar) As Control
    End Class

    Public Class ExplorerBarTextItem
        Inherits ExplorerBarItem

        Private m_Font As Font

        Public Property Font As Font
            Get
                Return m_Font
            End Get
            Set(ByVal value As Font)
                m_Font = value
                If Not ItemControl Is Nothing Then ItemControl.Font = value
            End Set
        End Property

        Protected Overrides Function CreateItemControl(ByVal owner As acclExplorerBar) As Control
            Dim lbl As New Label
            lbl.BackColor = SystemColors.Window
            If Not m_Font Is Nothing Then lbl.Font = m_Font
            Return lbl
        End Function
    End Class

    Public Class ExplorerBarLinkItem
        Inherits ExplorerBarItem

        Public Property IconIndex As Integer = -1
        Public Property Bold As Boolean
        Private m_Indent As String = ""

        ' Mono's LinkLabel draws its image under the text, so the text is moved right of it.
        Protected Overrides Function ShownText() As String
            Return m_Indent & Text
        End Function

        Protected Overrides Function CreateItemControl(ByVal owner As acclExplorerBar) As Control
            Dim link As New LinkLabel
            link.BackColor = SystemColors.Window
            If Bold Then link.Font = New Font(owner.Font, FontStyle.Bold)
            If Not owner.ImageList Is Nothing AndAlso IconIndex >= 0 AndAlso IconIndex < owner.ImageList.Images.Count Then
                link.Image = owner.ImageList.Images(IconIndex)
                link.ImageAlign = ContentAlignment.MiddleLeft
                m_Indent = New String(" "c, 5)
            End If
            AddHandler link.Click, Sub() owner.OnItemClick(Me)
            Return link
        End Function
    End Class

    Public Class ExplorerBarCheckButtonItem
        Inherits ExplorerBarItem

        Private m_Checked As Boolean

        Public Property Checked As Boolean
            Get
                Return m_Checked
            End Get
            Set(ByVal value As Boolean)
                m_Checked = value
                If Not ItemControl Is Nothing Then CType(ItemControl, CheckBox).Checked = value
            End Set
        End Property

        Protected Overrides Function CreateItemControl(ByVal owner As acclExplorerBar) As Control
            Dim box As New CheckBox
            box.BackColor = SystemColors.Window
            box.Checked = m_Checked
            ' The box has toggled by the time Click is raised.
            AddHandler box.Click, Sub()
                                      m_Checked = box.Checked
                                      owner.OnItemClick(Me)
                                  End Sub
            Return box
        End Function
    End Class

    Public Class ExplorerBarControlHolderItem
        Inherits ExplorerBarItem

        Public Property Control As Control

        Protected Overrides Function CreateItemControl(ByVal owner As acclExplorerBar) As Control
            Return Control
        End Function
    End Class

    Public Class ExplorerBarItemClickEventArgs
        Inherits EventArgs

        Private ReadOnly m_Item As ExplorerBarItem

        Public Sub New(ByVal item As ExplorerBarItem)
            m_Item = item
        End Sub

        Public ReadOnly Property Item As ExplorerBarItem
            Get
                Return m_Item
            End Get
        End Property
    End Class
End Namespace
