' Stands in for Infragistics.Win.UltraWinExplorerBar (Infragistics NetAdvantage for Windows Forms
' explorer bar). Written from the EQMS callers (MyEditionMain): the bar shows one button per
' group (stacked, Outlook-navigation style); clicking a group's button raises GroupClick with
' that group.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinExplorerBar

    Public Class UltraExplorerBar
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly mGroups As UltraExplorerBarGroupsCollection
        Private ReadOnly mGroupSettings As New GroupSettings()
        Private ReadOnly mMargins As New Margins()

        Public Event GroupClick As EventHandler(Of GroupEventArgs)

        Public Property Appearance As Appearance
        Public Property ColumnSpacing As Integer
        Public Property GroupSpacing As Integer
        Public Property ShowDefaultContextMenu As Boolean
        ''' <summary>
        ''' ViewStyle, Appearance and the spacing values are only stored in this stub, which always
        ''' shows plain stacked buttons; the real bar lays its groups out according to its view
        ''' style.
        ''' </summary>
        Public Property ViewStyle As UltraExplorerBarViewStyle

        Public Sub New()
            mGroups = New UltraExplorerBarGroupsCollection(Me)
        End Sub

        Public ReadOnly Property Groups As UltraExplorerBarGroupsCollection
            Get
                Return mGroups
            End Get
        End Property

        Public ReadOnly Property GroupSettings As GroupSettings
            Get
                Return mGroupSettings
            End Get
        End Property

        Public ReadOnly Property Margins As Margins
            Get
                Return mMargins
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>One button per group, docked top in group order.</summary>
        Friend Sub GroupsChanged()
            SuspendLayout()
            Controls.Clear()
            For i As Integer = mGroups.All.Count - 1 To 0 Step -1
                Dim g As UltraExplorerBarGroup = mGroups.All(i)
                Dim b As New Button()
                b.Name = If(g.Key, "")
                b.Text = If(g.Text, g.Key)
                b.Dock = DockStyle.Top
                b.Height = 30
                b.FlatStyle = FlatStyle.Flat
                b.TextAlign = ContentAlignment.MiddleLeft
                b.Tag = g
                AddHandler b.Click, AddressOf GroupButtonClick
                Controls.Add(b)
            Next
            ResumeLayout()
        End Sub

        Private Sub GroupButtonClick(sender As Object, e As EventArgs)
            Dim g As UltraExplorerBarGroup = TryCast(DirectCast(sender, Control).Tag, UltraExplorerBarGroup)
            If g IsNot Nothing Then RaiseEvent GroupClick(Me, New GroupEventArgs(g))
        End Sub
    End Class

    Public Class UltraExplorerBarGroup
        Private ReadOnly mItemSettings As New ItemSettings()
        Private ReadOnly mSettings As New GroupSettings()

        ''' <summary>
        ''' Expanded and the settings objects are only stored in this stub and have no effect,
        ''' whereas the real group shows or hides its items according to them.
        ''' </summary>
        Public Property Expanded As Boolean
        Public Property Key As String
        Public Property Text As String

        Public ReadOnly Property ItemSettings As ItemSettings
            Get
                Return mItemSettings
            End Get
        End Property

        Public ReadOnly Property Settings As GroupSettings
            Get
                Return mSettings
            End Get
        End Property
    End Class

    Public Class UltraExplorerBarGroupsCollection
        Private ReadOnly mOwner As UltraExplorerBar
        Private ReadOnly mList As New List(Of UltraExplorerBarGroup)

        Friend Sub New(owner As UltraExplorerBar)
            mOwner = owner
        End Sub

        Public Sub AddRange(groups As UltraExplorerBarGroup())
            mList.AddRange(groups)
            mOwner.GroupsChanged()
        End Sub

        Friend ReadOnly Property All As List(Of UltraExplorerBarGroup)
            Get
                Return mList
            End Get
        End Property
    End Class

    Public Class GroupEventArgs
        Inherits EventArgs

        Private ReadOnly mGroup As UltraExplorerBarGroup

        Friend Sub New(group As UltraExplorerBarGroup)
            mGroup = group
        End Sub

        Public ReadOnly Property Group As UltraExplorerBarGroup
            Get
                Return mGroup
            End Get
        End Property
    End Class

    Public Class GroupSettings
        Private ReadOnly mAppearancesSmall As New AppearancesInfo()

        Public Property AllowDrag As DefaultableBoolean
        Public Property AllowEdit As DefaultableBoolean
        Public Property AllowItemDrop As DefaultableBoolean
        Public Property AllowItemUncheck As DefaultableBoolean
        Public Property HeaderButtonStyle As UIElementButtonStyle
        Public Property HotTracking As DefaultableBoolean
        Public Property MaxLines As Integer
        Public Property ShowExpansionIndicator As DefaultableBoolean

        Public ReadOnly Property AppearancesSmall As AppearancesInfo
            Get
                Return mAppearancesSmall
            End Get
        End Property
    End Class

    Public Class AppearancesInfo
        Public Property HeaderAppearance As Appearance
    End Class

    Public Class ItemSettings
        Public Property Style As ItemStyle
    End Class

    Public Class Margins
        Public Property Top As Integer
    End Class

    Public Enum ItemStyle
        [StateButton] = 1
    End Enum

    Public Enum UltraExplorerBarViewStyle
        [OutlookNavigationPane] = 1
    End Enum

End Namespace
