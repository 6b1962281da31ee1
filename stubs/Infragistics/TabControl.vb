' Stands in for Infragistics.Win.UltraWinTabControl and Infragistics.Win.UltraWinTabs
' (Infragistics NetAdvantage for Windows Forms tab control). Written from the EQMS callers:
' a header strip of the visible tabs; clicking a header or UltraTab.Selected = True
' shows that tab's UltraTabPageControl and hides the others; UltraTab.Visible hides a tab.
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinTabs

Namespace Infragistics.Win.UltraWinTabControl

    Public Class UltraTabControl
        Inherits Control
        Implements ISupportInitialize

        Private Const HeaderHeight As Integer = 22
        Private ReadOnly mTabs As UltraTabsCollection
        Private ReadOnly mVisibleTabs As VisibleTabsCollection
        Private mSelected As UltraTab
        Private mSharedPage As UltraTabSharedControlsPage
        Private mInit As Integer

        ''' <summary>
        ''' These appearance properties start as Nothing in this stub, whereas Infragistics creates
        ''' an appearance object when one is first read, so a caller there can set its colours
        ''' straight away.
        ''' </summary>
        Public Property ActiveTabAppearance As Appearance
        Public Property Appearance As Appearance
        Public Property ClientAreaAppearance As Appearance
        Public Property HotTrackAppearance As Appearance
        Public Property SelectedTabAppearance As Appearance
        ''' <summary>
        ''' Style, TabOrientation and TabPadding are only stored here: headers are always drawn in
        ''' one row along the top, whereas Infragistics lays out and draws the tabs by these
        ''' settings.
        ''' </summary>
        Public Property Style As UltraTabControlStyle
        Public Property TabHeaderAreaAppearance As Appearance
        Public Property TabOrientation As TabOrientation
        Public Property TabPadding As Size

        Public Sub New()
            mTabs = New UltraTabsCollection(Me)
            mVisibleTabs = New VisibleTabsCollection(Me)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Tabs As UltraTabsCollection
            Get
                Return mTabs
            End Get
        End Property

        ''' <summary>
        ''' Every tab in display order, hidden ones included, so a position does not shift when
        ''' another tab is hidden. The list is taken again when tabs are added.
        ''' </summary>
        Public ReadOnly Property VisibleTabs As VisibleTabsCollection
            Get
                Return mVisibleTabs
            End Get
        End Property

        Public Property SharedControlsPage As UltraTabSharedControlsPage
            Get
                Return mSharedPage
            End Get
            Set(value As UltraTabSharedControlsPage)
                mSharedPage = value
                LayoutPages()
            End Set
        End Property

        ''' <summary>The tab whose page is shown.</summary>
        Friend Property SelectedTab As UltraTab
            Get
                Return mSelected
            End Get
            Set(value As UltraTab)
                ' No SelectedTabChanging or SelectedTabChanged event is raised in this stub,
                ' unlike Infragistics, which raises them when the selected tab changes.
                mSelected = value
                LayoutPages()
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mInit > 0 Then mInit -= 1
            mVisibleTabs.Refresh()
            LayoutPages()
        End Sub

        Friend Sub TabsChanged()
            mVisibleTabs.Refresh()
            If mSelected Is Nothing Then mSelected = FirstVisible()
            LayoutPages()
            Invalidate()
        End Sub

        Friend Sub TabVisibilityChanged(tab As UltraTab)
            If Not tab.Visible AndAlso tab Is mSelected Then mSelected = FirstVisible()
            If tab.Visible AndAlso mSelected Is Nothing Then mSelected = tab
            LayoutPages()
            Invalidate()
        End Sub

        Private Function FirstVisible() As UltraTab
            For Each t As UltraTab In mTabs
                If t.Visible Then Return t
            Next
            Return Nothing
        End Function

        Private ReadOnly Property PageBounds As Rectangle
            Get
                Return New Rectangle(1, HeaderHeight, Math.Max(0, Width - 2), Math.Max(0, Height - HeaderHeight - 1))
            End Get
        End Property

        Friend Sub LayoutPages()
            If mInit > 0 Then Return
            Dim r As Rectangle = PageBounds
            For Each t As UltraTab In mTabs
                If t.TabPage Is Nothing Then Continue For
                t.TabPage.Bounds = r
                t.TabPage.Visible = (t Is mSelected)
            Next
            If mSharedPage IsNot Nothing Then
                mSharedPage.Bounds = r
                mSharedPage.Visible = mSharedPage.Controls.Count > 0
                If mSharedPage.Visible Then mSharedPage.SendToBack()
            End If
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            LayoutPages()
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            LayoutPages()
        End Sub

        Private Function HeaderRects() As List(Of KeyValuePair(Of UltraTab, Rectangle))
            Dim list As New List(Of KeyValuePair(Of UltraTab, Rectangle))
            Dim x As Integer = 2
            Using g As Graphics = CreateGraphics()
                For Each t As UltraTab In mTabs
                    If Not t.Visible Then Continue For
                    Dim w As Integer = CInt(g.MeasureString(If(t.Text, ""), Font).Width) + 16
                    list.Add(New KeyValuePair(Of UltraTab, Rectangle)(t, New Rectangle(x, 2, w, HeaderHeight - 2)))
                    x += w + 1
                Next
            End Using
            Return list
        End Function

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Y >= HeaderHeight Then Return
            For Each kv As KeyValuePair(Of UltraTab, Rectangle) In HeaderRects()
                If kv.Value.Contains(e.Location) Then
                    SelectedTab = kv.Key
                    Exit For
                End If
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            FillBack(e.Graphics, ClientRectangle, Appearance, BackColor)
            FillBack(e.Graphics, New Rectangle(0, 0, Width, HeaderHeight), TabHeaderAreaAppearance, SystemColors.Control)
            For Each kv As KeyValuePair(Of UltraTab, Rectangle) In HeaderRects()
                Dim sel As Boolean = kv.Key Is mSelected
                Dim app As Appearance = If(sel, If(SelectedTabAppearance, kv.Key.Appearance), kv.Key.Appearance)
                FillBack(e.Graphics, kv.Value, app, If(sel, SystemColors.Window, SystemColors.ControlLight))
                DrawBorder(e.Graphics, kv.Value, Nothing, SystemColors.ControlDark)
                DrawText(e.Graphics, kv.Value, kv.Key.Text, If(sel, New Font(Font, FontStyle.Bold), Font),
                         ForeOf(app, ForeColor), StringAlignment.Center, StringAlignment.Center)
            Next
            DrawBorder(e.Graphics, New Rectangle(0, HeaderHeight - 1, Width, Height - HeaderHeight + 1), Nothing, SystemColors.ControlDark)
        End Sub
    End Class

    ''' <summary>One tab: its header text and the page it shows.</summary>
    Public Class UltraTab
        Private mVisible As Boolean = True
        Private mTabPage As UltraTabPageControl
        Friend TabControl As UltraTabControl

        Public Property Appearance As Appearance
        Public Property Text As String

        Public Property TabPage As UltraTabPageControl
            Get
                Return mTabPage
            End Get
            Set(value As UltraTabPageControl)
                mTabPage = value
                If TabControl IsNot Nothing Then TabControl.LayoutPages()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                If value = mVisible Then Return
                mVisible = value
                If TabControl IsNot Nothing Then TabControl.TabVisibilityChanged(Me)
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return TabControl IsNot Nothing AndAlso TabControl.SelectedTab Is Me
            End Get
            Set(value As Boolean)
                If value Then TabControl.SelectedTab = Me
            End Set
        End Property
    End Class

    ''' <summary>The page (container of controls) belonging to one tab.</summary>
    Public Class UltraTabPageControl
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim tc As UltraTabControl = TryCast(Parent, UltraTabControl)
            FillBack(e.Graphics, ClientRectangle, If(tc Is Nothing, Nothing, tc.ClientAreaAppearance), BackColor)
        End Sub
    End Class

    ''' <summary>The page holding controls shown on every tab.</summary>
    Public Class UltraTabSharedControlsPage
        Inherits Control
    End Class

    Public Class UltraTabsCollection
        Implements IEnumerable

        Private ReadOnly mOwner As UltraTabControl
        Private ReadOnly mList As New List(Of UltraTab)

        Friend Sub New(owner As UltraTabControl)
            mOwner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraTab
            Get
                Return mList(index)
            End Get
        End Property

        Public Sub AddRange(tabs As UltraTab())
            For Each t As UltraTab In tabs
                t.TabControl = mOwner
                mList.Add(t)
            Next
            mOwner.TabsChanged()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    Public Class VisibleTabsCollection
        Private ReadOnly mOwner As UltraTabControl
        Private mList As New List(Of UltraTab)

        Friend Sub New(owner As UltraTabControl)
            mOwner = owner
        End Sub

        ''' <summary>
        ''' Every tab is copied, hidden ones too, whereas in Infragistics VisibleTabs holds only the
        ''' tabs that are shown.
        ''' </summary>
        Friend Sub Refresh()
            Dim l As New List(Of UltraTab)
            For Each t As UltraTab In mOwner.Tabs
                l.Add(t)
            Next
            mList = l
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraTab
            Get
                Return mList(index)
            End Get
        End Property
    End Class

    Public Enum UltraTabControlStyle
        [Office2007Ribbon] = 1
        [Office2007] = 2
        [VisualStudio] = 3
        [Wizard] = 4
        [VisualStudio2005] = 5
        [OneNote] = 6
        [WindowsXPTabControl] = 7
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinTabs

    Public Enum TabOrientation
        [LeftTop] = 1
        [VerticalLeft] = 2
    End Enum

    Public Enum TabStyle
        [VisualStudio2005] = 1
        [Office2007] = 2
        [Office2003] = 3
        [SafariTab] = 4
        [VS2005] = 5
    End Enum

End Namespace
