' Stands in for Infragistics.Win.UltraWinDock (Infragistics NetAdvantage for Windows Forms docking
' manager). Written from the EQMS callers. The designers already place each pane's control in a
' DockableWindow inside a WindowDockingArea (pinned) or the AutoHideControl (unpinned); this
' stand-in keeps that layout and shows it: docking areas and windows fill their content, the
' auto-hide area flies out when its unpinned tab strip is clicked or a pane is shown, and
' DockableControlPane.Pinned = True moves an unpinned pane's window into the host's empty docking area.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinDock

    Public Class UltraDockManager
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mDockAreas As DockAreasCollection
        Private ReadOnly mControlPanes As New ControlPanesCollection()

        ''' <summary>
        ''' These caption, button, splitter, tab-style and Visible settings are only stored in this
        ''' stub. It draws no pane captions, pin buttons or close buttons, and Visible = False hides
        ''' nothing, whereas the real dock manager paints these parts and obeys these settings.
        ''' </summary>
        Public Property CaptionButtonStyle As UIElementButtonStyle
        Public Property CaptionStyle As CaptionStyle
        Public Property HostControl As Control
        Public Property LayoutStyle As DockAreaLayoutStyle
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowDisabledButtons As Boolean
        Public Property ShowMenuButton As DefaultableBoolean
        Public Property ShowPinButton As Boolean = True
        Public Property SplitterBarAppearance As Appearance
        Public Property SplitterBarWidth As Integer
        Public Property UnpinnedTabAreaAppearance As Appearance
        Public Property UnpinnedTabStyle As UltraWinTabs.TabStyle
        Public Property Visible As Boolean = True
        Public Property WindowStyle As WindowStyle

        Public Sub New(container As IContainer)
            mDockAreas = New DockAreasCollection(Me)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property DockAreas As DockAreasCollection
            Get
                Return mDockAreas
            End Get
        End Property

        Public ReadOnly Property ControlPanes As ControlPanesCollection
            Get
                Return mControlPanes
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Function HostChildren(Of T As Control)() As List(Of T)
            Dim l As New List(Of T)
            If HostControl Is Nothing Then Return l
            For Each c As Control In HostControl.Controls
                If TypeOf c Is T AndAlso DirectCast(c, Object).Owner Is Me Then l.Add(DirectCast(c, T))
            Next
            Return l
        End Function

        Private Shared Function WindowOf(pane As DockableControlPane) As DockableWindow
            Return TryCast(pane.Control.Parent, DockableWindow)
        End Function

        ''' <summary>Moves a pinned pane's window from the auto-hide area into the host's empty docking area.</summary>
        Friend Sub ApplyPinned(pane As DockableControlPane)
            Dim dw As DockableWindow = WindowOf(pane)
            Dim auto As Control = dw.Parent
            Dim target As WindowDockingArea = Nothing
            For Each a As WindowDockingArea In HostChildren(Of WindowDockingArea)()
                If a.Controls.Count = 0 Then target = a : Exit For
            Next
            If target.Dock = DockStyle.Left OrElse target.Dock = DockStyle.Right Then
                target.Width = Math.Max(target.Width, If(pane.FlyoutSize.Width > 0, pane.FlyoutSize.Width, dw.Width))
            End If
            target.Controls.Add(dw)
            target.Visible = True
            auto.Visible = False
            For Each tabs As UnpinnedTabArea In HostChildren(Of UnpinnedTabArea)()
                tabs.Invalidate()
            Next
        End Sub

        ''' <summary>Makes the pane's control visible (flying the auto-hide area out for an unpinned pane).</summary>
        Friend Sub ShowPane(pane As DockableControlPane)
            Dim dw As DockableWindow = WindowOf(pane)
            dw.Visible = True
            pane.Control.Visible = True
            dw.Parent.Visible = True
            dw.Parent.BringToFront()
        End Sub

        Friend Sub ToggleFlyout()
            For Each a As AutoHideControl In HostChildren(Of AutoHideControl)()
                If a.Controls.Count > 0 Then
                    a.Visible = Not a.Visible
                    If a.Visible Then a.BringToFront()
                End If
            Next
        End Sub

        Friend Function UnpinnedPanes() As List(Of DockableControlPane)
            Dim l As New List(Of DockableControlPane)
            For Each p As DockableControlPane In mControlPanes.All
                If Not p.Pinned Then l.Add(p)
            Next
            Return l
        End Function
    End Class

    ''' <summary>Base of docking panes (areas and control panes).</summary>
    Public Class DockablePaneBase
        Public Property Size As Size
        Public Property Text As String
        Friend Manager As UltraDockManager
    End Class

    ''' <summary>An area of the host (e.g. docked left) holding panes.</summary>
    Public Class DockAreaPane
        Inherits DockablePaneBase

        Private ReadOnly mPanes As New DockablePanesCollection()
        Private ReadOnly mDefaultSettings As New PaneSettings()

        Public Property DockedBefore As Guid
        Public Property UnfilledSize As Size

        ''' <summary>
        ''' This stub ignores the dock location and id, while the real pane takes its docked side
        ''' and identity from them. Here the placement comes only from the WindowDockingArea
        ''' controls that the designer creates.
        ''' </summary>
        Public Sub New(location As DockedLocation, id As Guid)
        End Sub

        Public ReadOnly Property Panes As DockablePanesCollection
            Get
                Return mPanes
            End Get
        End Property

        Public ReadOnly Property DefaultPaneSettings As PaneSettings
            Get
                Return mDefaultSettings
            End Get
        End Property
    End Class

    ''' <summary>A pane holding one control.</summary>
    Public Class DockableControlPane
        Inherits DockablePaneBase

        Private mPinned As Boolean = True
        Private ReadOnly mSettings As New PaneSettings()

        Public Property Control As Control
        Public Property FlyoutSize As Size
        Public Property OriginalControlBounds As Rectangle

        ''' <summary>
        ''' This stub ignores all of these ids and indexes, whereas the real pane uses them to
        ''' restore its place among its parent and floating panes.
        ''' </summary>
        Public Sub New(id As Guid, parentId As Guid, parentIndex As Integer, floatingParentId As Guid, floatingIndex As Integer)
        End Sub

        Public ReadOnly Property Settings As PaneSettings
            Get
                Return mSettings
            End Get
        End Property

        Public Property Pinned As Boolean
            Get
                Return mPinned
            End Get
            Set(value As Boolean)
                If value = mPinned Then Return
                mPinned = value
                If Manager IsNot Nothing Then Manager.ApplyPinned(Me)
            End Set
        End Property

        Public Sub Show()
            Manager.ShowPane(Me)
        End Sub
    End Class

    Public Class PaneSettings
        Public Property ActiveCaptionAppearance As Appearance
        Public Property Appearance As Appearance
        Public Property CaptionAppearance As Appearance
        Public Property ShowCaption As DefaultableBoolean
    End Class

    Public Class DockablePanesCollection
        Private ReadOnly mList As New List(Of DockablePaneBase)

        Public Sub AddRange(panes As DockablePaneBase())
            mList.AddRange(panes)
        End Sub

        Friend ReadOnly Property All As List(Of DockablePaneBase)
            Get
                Return mList
            End Get
        End Property
    End Class

    Public Class DockAreasCollection
        Private ReadOnly mOwner As UltraDockManager

        Friend Sub New(owner As UltraDockManager)
            mOwner = owner
        End Sub

        ''' <summary>
        ''' Unlike the real DockAreas collection, this stub keeps no list of the areas themselves.
        ''' It only links each pane to the manager and collects the control panes, so that Pinned
        ''' and Show can reach the manager.
        ''' </summary>
        Public Sub AddRange(areas As DockAreaPane())
            For Each a As DockAreaPane In areas
                For Each p As DockablePaneBase In a.Panes.All
                    p.Manager = mOwner
                    Dim cp As DockableControlPane = TryCast(p, DockableControlPane)
                    If cp IsNot Nothing Then mOwner.ControlPanes.All.Add(cp)
                Next
            Next
        End Sub
    End Class

    Public Class ControlPanesCollection
        Private ReadOnly mList As New List(Of DockableControlPane)

        Default Public ReadOnly Property Item(index As Integer) As DockableControlPane
            Get
                Return mList(index)
            End Get
        End Property

        Friend ReadOnly Property All As List(Of DockableControlPane)
            Get
                Return mList
            End Get
        End Property
    End Class

    ''' <summary>Host-side area holding DockableWindows of pinned panes; they fill it (stacked when several).</summary>
    Public Class WindowDockingArea
        Inherits Control

        Public Property Owner As UltraDockManager

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim wins As New List(Of Control)
            For Each c As Control In Controls
                If c.Visible Then wins.Add(c)
            Next
            If wins.Count = 0 Then Return
            Dim h As Integer = ClientSize.Height \ wins.Count
            For i As Integer = 0 To wins.Count - 1
                wins(i).Bounds = New Rectangle(0, i * h, ClientSize.Width, If(i = wins.Count - 1, ClientSize.Height - i * h, h))
            Next
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            PerformLayout()
        End Sub
    End Class

    ''' <summary>The window of one pane; its control fills it.</summary>
    Public Class DockableWindow
        Inherits Control

        Public Property Owner As UltraDockManager

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            For Each c As Control In Controls
                If c.Dock = DockStyle.None Then c.Bounds = ClientRectangle
            Next
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            PerformLayout()
        End Sub
    End Class

    ''' <summary>Holds the windows of unpinned panes; hidden until flown out.</summary>
    Public Class AutoHideControl
        Inherits Control

        Public Property Owner As UltraDockManager

        Public Sub New()
            Visible = False
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            For Each c As Control In Controls
                c.Bounds = ClientRectangle
            Next
        End Sub
    End Class

    ''' <summary>Edge strip listing the unpinned panes; a click flies the auto-hide area out or back.</summary>
    Public Class UnpinnedTabArea
        Inherits Control

        Public Property Owner As UltraDockManager

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If Owner IsNot Nothing Then Owner.ToggleFlyout()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Owner Is Nothing OrElse Width <= 0 OrElse Height <= 0 Then Return
            Dim vertical As Boolean = Height > Width
            Dim pos As Integer = 4
            For Each p As DockableControlPane In Owner.UnpinnedPanes()
                Dim t As String = If(p.Text, "")
                Dim len As Integer = CInt(e.Graphics.MeasureString(t, Font).Width) + 12
                Dim r As Rectangle = If(vertical, New Rectangle(1, pos, Width - 2, len), New Rectangle(pos, 1, len, Height - 2))
                e.Graphics.FillRectangle(SystemBrushes.ControlLight, r)
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
                Using sf As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    If vertical Then sf.FormatFlags = StringFormatFlags.DirectionVertical
                    e.Graphics.DrawString(t, Font, SystemBrushes.ControlText, r, sf)
                End Using
                pos += len + 4
            Next
        End Sub
    End Class

    ''' <summary>Arguments of the dock manager's BeforeDockChange (only named by the code; never raised).</summary>
    Public Class BeforeDockChangeEventArgs
        Inherits EventArgs
    End Class

    Public Enum CaptionStyle
        [ListAppearance] = 1
        [Mixed] = 2
    End Enum

    Public Enum DockAreaLayoutStyle
        [FillContainer] = 1
        [SideBySide] = 2
    End Enum

    Public Enum DockedLocation
        [DockedLeft] = 1
    End Enum

    Public Enum WindowStyle
        [Office2007] = 1
        [VisualStudio2005] = 2
        [ToolWindow] = 3
    End Enum

End Namespace
