' Stands in for Infragistics.Win.Misc (Infragistics NetAdvantage for Windows Forms:
' UltraGroupBox, UltraExpandableGroupBox(+Panel), UltraLabel). Written from the EQMS callers:
' the group boxes hold and show their child controls under a painted header, the expandable
' one collapses/expands (header click or Expanded), the label paints its Text.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Infragistics.Win.Misc

    ''' <summary>A captioned container for other controls.</summary>
    Public Class UltraGroupBox
        Inherits Control
        Implements ISupportInitialize

        Public Property Appearance As Appearance
        ''' <summary>
        ''' BorderStyle, HeaderBorderStyle and HeaderPosition are stored but never read. The paint
        ''' always draws a plain rectangular border with the header at the top left, unlike
        ''' Infragistics, which honours these settings.
        ''' </summary>
        Public Property BorderStyle As GroupBoxBorderStyle
        Public Property HeaderAppearance As Appearance
        Public Property HeaderBorderStyle As UIElementBorderStyle
        Public Property HeaderPosition As GroupBoxHeaderPosition

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r As Rectangle = ClientRectangle
            FillBack(e.Graphics, r, Appearance, BackColor)
            DrawBorder(e.Graphics, r, Appearance, SystemColors.ControlDark)
            If Not String.IsNullOrEmpty(Text) Then
                Dim f As Font = FontOf(HeaderAppearance, Font)
                Dim h As Integer = f.Height + 4
                DrawText(e.Graphics, New Rectangle(4, 1, Width - 8, h), Text, f, ForeOf(HeaderAppearance, ForeColor),
                         StringAlignment.Near, StringAlignment.Center)
            End If
        End Sub
    End Class

    ''' <summary>The content panel of an UltraExpandableGroupBox.</summary>
    Public Class UltraExpandableGroupBoxPanel
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim box As UltraExpandableGroupBox = TryCast(Parent, UltraExpandableGroupBox)
            FillBack(e.Graphics, ClientRectangle, If(box Is Nothing, Nothing, box.ContentAreaAppearance), BackColor)
        End Sub
    End Class

    ''' <summary>A group box whose content (an UltraExpandableGroupBoxPanel) can be collapsed to the header.</summary>
    Public Class UltraExpandableGroupBox
        Inherits Control
        Implements ISupportInitialize

        Private mExpanded As Boolean = True
        Private mInit As Integer
        Private mCollapsedHeight As Integer

        Public Property Appearance As Appearance
        Public Property BackColorInternal As Color = Color.Empty
        Public Property ContentAreaAppearance As New Appearance()
        Public Property ExpandedSize As Size
        ''' <summary>
        ''' ExpansionIndicator, the two indicator images, ViewStyle and HeaderHotTrackingAppearance
        ''' are stored but never read. The header always shows a drawn "+" or "-" at its right,
        ''' unlike Infragistics, which uses these settings.
        ''' </summary>
        Public Property ExpansionIndicator As GroupBoxExpansionIndicator
        Public Property ExpansionIndicatorCollapsed As Image
        Public Property ExpansionIndicatorExpanded As Image
        Public Property HeaderAppearance As Appearance
        Public Property HeaderBorderStyle As UIElementBorderStyle
        Public Property HeaderClickAction As GroupBoxHeaderClickAction
        Public Property HeaderCollapsedAppearance As New Appearance()
        Public Property HeaderExpandedAppearance As New Appearance()
        Public Property HeaderHotTrackingAppearance As Appearance
        Public Property ViewStyle As GroupBoxViewStyle

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Expanded As Boolean
            Get
                Return mExpanded
            End Get
            Set(value As Boolean)
                If value = mExpanded Then Return
                mExpanded = value
                If mInit = 0 Then ApplyExpansion(True)
            End Set
        End Property

        Private ReadOnly Property HeaderHeight As Integer
            Get
                Return Font.Height + 8
            End Get
        End Property

        Private Function ContentPanel() As UltraExpandableGroupBoxPanel
            For Each c As Control In Controls
                If TypeOf c Is UltraExpandableGroupBoxPanel Then Return DirectCast(c, UltraExpandableGroupBoxPanel)
            Next
            Return Nothing
        End Function

        Private Sub ApplyExpansion(resize As Boolean)
            Dim panel As UltraExpandableGroupBoxPanel = ContentPanel()
            If mExpanded Then
                If resize AndAlso Not ExpandedSize.IsEmpty Then Size = ExpandedSize
                If panel IsNot Nothing Then
                    If resize OrElse panel.Left < 0 OrElse panel.Top < 0 Then
                        panel.Bounds = New Rectangle(3, HeaderHeight, Math.Max(0, Width - 6), Math.Max(0, Height - HeaderHeight - 3))
                    End If
                    panel.Visible = True
                End If
            Else
                If resize Then Height = If(mCollapsedHeight > 0, mCollapsedHeight, HeaderHeight + 6)
                If panel IsNot Nothing Then panel.Visible = False
            End If
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mInit > 0 Then mInit -= 1
            If mInit = 0 Then
                If Not mExpanded Then mCollapsedHeight = Height
                ApplyExpansion(False)
            End If
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            ' A click on the expansion indicator (the "+"/"-" drawn at the header's right) toggles
            ' whatever HeaderClickAction says; that only rules clicks on the rest of the header.
            If e.Y < HeaderHeight AndAlso (HeaderClickAction <> GroupBoxHeaderClickAction.Select OrElse e.X >= Width - 22) Then
                Expanded = Not Expanded
            End If
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            FillBack(e.Graphics, ClientRectangle, Appearance, If(BackColorInternal.IsEmpty, BackColor, BackColorInternal))
            Dim header As New Rectangle(0, 0, Width, HeaderHeight)
            Dim headApp As Appearance = If(mExpanded, HeaderExpandedAppearance, HeaderCollapsedAppearance)
            FillBack(e.Graphics, header, headApp, SystemColors.ControlLight)
            DrawBorder(e.Graphics, ClientRectangle, Appearance, SystemColors.ControlDark)
            Dim f As Font = FontOf(headApp, Font)
            DrawText(e.Graphics, New Rectangle(6, 0, Width - 30, HeaderHeight), Text, f, ForeOf(headApp, ForeColor),
                     StringAlignment.Near, StringAlignment.Center)
            DrawText(e.Graphics, New Rectangle(Width - 22, 0, 18, HeaderHeight), If(mExpanded, "-", "+"), Font,
                     ForeOf(headApp, ForeColor), StringAlignment.Center, StringAlignment.Center)
        End Sub
    End Class

    ''' <summary>A label that paints its Text with its Appearance.</summary>
    Public Class UltraLabel
        Inherits Control

        Public Property BorderStyleInner As UIElementBorderStyle
        ''' <summary>
        ''' BorderStyleOuter is never read in this stub, so no outer border is drawn, unlike
        ''' Infragistics.
        ''' </summary>
        Public Property BorderStyleOuter As UIElementBorderStyle

        Private mAppearance As Appearance

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property Appearance As Appearance
            Get
                If mAppearance Is Nothing Then mAppearance = New Appearance()
                Return mAppearance
            End Get
            Set(value As Appearance)
                mAppearance = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            FillBack(e.Graphics, ClientRectangle, mAppearance, BackColor)
            If BorderStyleInner <> UIElementBorderStyle.Default AndAlso BorderStyleInner <> UIElementBorderStyle.None Then
                DrawBorder(e.Graphics, ClientRectangle, mAppearance, SystemColors.ControlDark)
            End If
            DrawText(e.Graphics, ClientRectangle, Text, FontOf(mAppearance, Font), ForeOf(mAppearance, ForeColor),
                     HAlignOf(mAppearance, StringAlignment.Near), VAlignOf(mAppearance, StringAlignment.Near))
        End Sub
    End Class

    Public Enum GroupBoxBorderStyle
        [RectangularSolid] = 1
        [RoundedSolid] = 2
        [Etched] = 3
        [Office2003Ribbon] = 5
        [Office2003CaptionFully] = 6
        [Rounded2] = 7
        [RaisedFill] = 8
        [Office2003Rounded] = 9
        [RaisedInner] = 10
    End Enum

    ''' <summary>
    ''' Declared once as CheckBox: VB is case-insensitive, so the source's ".CheckBox" and ".Checkbox"
    ''' both resolve to this member.
    ''' </summary>
    Public Enum GroupBoxExpansionIndicator
        [Far] = 1
        [CheckBox] = 2
        [SemiCircle] = 4
        [ImageAndText] = 5
    End Enum

    Public Enum GroupBoxHeaderClickAction
        [ToggleExpansion] = 1
        [Select] = 3
        [Toggle] = 4
    End Enum

    Public Enum GroupBoxHeaderPosition
        [LeftOutsideBorder] = 1
        [BottomLeft] = 2
        [LeftTop] = 3
        [BottomCenter] = 4
        [BottomOutsideBorder] = 5
        [LeftOnBorder] = 6
        [AppearancePosition] = 7
        [LeftInsideBorder] = 10
        [InsideTopLeft] = 11
        [TopRight] = 12
    End Enum

    Public Enum GroupBoxViewStyle
        [Office2003] = 1
        [Office2007] = 2
    End Enum

End Namespace
