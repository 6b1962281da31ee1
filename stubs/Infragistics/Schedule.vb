' Stands in for Infragistics.Win.UltraWinSchedule (+ .MonthViewMulti) and
' Infragistics.Win.UltraWinScrollBar (Infragistics NetAdvantage for Windows Forms schedule
' controls). Written from the EQMS callers (frmMy_Dashboard). UltraCalendarInfo keeps the active
' day and the appointments; UltraDayView lists the active day's appointments (a click on one
' selects it); UltraMonthViewMulti shows the active month (raising BeforeMonthScroll for it at
' EndInit), moves it with PerformAction (raising BeforeMonthScroll when the
' month changes) and makes a clicked day the active day.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinSchedule.MonthViewMulti

Namespace Infragistics.Win.UltraWinSchedule

    Public Class UltraCalendarInfo
        Inherits Component

        Private ReadOnly mActiveDay As New Day(Date.Today)
        Private ReadOnly mAppointments As AppointmentsCollection
        Private ReadOnly mSelected As New SelectedAppointmentsCollection()
        ''' <summary>
        ''' Both binding objects only hold a BindingContextControl here, so no appointment or owner
        ''' ever comes from a data source; the library fills Appointments from the DataSource and
        ''' members set on these objects.
        ''' </summary>
        Private ReadOnly mApptBinding As New AppointmentsDataBinding()
        Private ReadOnly mOwnersBinding As New OwnersDataBinding()

        Public Property AllowAllDayEvents As Boolean

        Public Sub New()
            mAppointments = New AppointmentsCollection(Me)
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property ActiveDay As Day
            Get
                Return mActiveDay
            End Get
        End Property

        Public ReadOnly Property Appointments As AppointmentsCollection
            Get
                Return mAppointments
            End Get
        End Property

        Public ReadOnly Property SelectedAppointments As SelectedAppointmentsCollection
            Get
                Return mSelected
            End Get
        End Property

        Public ReadOnly Property DataBindingsForAppointments As AppointmentsDataBinding
            Get
                Return mApptBinding
            End Get
        End Property

        Public ReadOnly Property DataBindingsForOwners As OwnersDataBinding
            Get
                Return mOwnersBinding
            End Get
        End Property

        Friend Event Changed As EventHandler

        Friend Sub SetActiveDay(d As Date)
            mActiveDay.SetDate(d.Date)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Friend Sub NotifyChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class Day
        Private mDate As Date

        Friend Sub New(d As Date)
            mDate = d
        End Sub

        Public ReadOnly Property [Date] As Date
            Get
                Return mDate
            End Get
        End Property

        Friend Sub SetDate(d As Date)
            mDate = d
        End Sub
    End Class

    Public Class Appointment
        Friend ReadOnly StartDateTime As Date

        Public Property BarColor As Color
        Public Property DataKey As Object
        Public Property Locked As Boolean
        Public Property Subject As String

        Public Sub New(startDateTime As Date, endDateTime As Date)
            ' The end time is ignored and only the start is kept, unlike the library's
            ' Appointment, which keeps an EndDateTime and spans up to it; the day view here lists
            ' an appointment only under the day on which it starts.
            Me.StartDateTime = startDateTime
        End Sub
    End Class

    Public Class AppointmentsCollection
        Private ReadOnly mOwner As UltraCalendarInfo
        Private ReadOnly mList As New List(Of Appointment)

        Friend Sub New(owner As UltraCalendarInfo)
            mOwner = owner
        End Sub

        Public Function Add(appointment As Appointment) As Appointment
            mList.Add(appointment)
            mOwner.NotifyChanged()
            Return appointment
        End Function

        Public Sub Clear()
            mList.Clear()
            mOwner.SelectedAppointments.SetAll(New Appointment() {})
            mOwner.NotifyChanged()
        End Sub

        Friend ReadOnly Property All As List(Of Appointment)
            Get
                Return mList
            End Get
        End Property
    End Class

    Public Class SelectedAppointmentsCollection
        Private mAll As Appointment() = New Appointment() {}

        Public ReadOnly Property All As Appointment()
            Get
                Return CType(mAll.Clone(), Appointment())
            End Get
        End Property

        Friend Sub SetAll(items As Appointment())
            mAll = items
        End Sub
    End Class

    Public Class AppointmentsDataBinding
        Public Property BindingContextControl As Control
    End Class

    Public Class OwnersDataBinding
        Public Property BindingContextControl As Control
    End Class

    Public Class UltraCalendarLook
        Inherits Component

        Private ReadOnly mDays As New DaysOfYearLookCollection()

        Public Property AppointmentAppearance As Appearance
        Public Property DayHeaderAppearance As Appearance
        Public Property MonthHeaderAppearance As Appearance
        Public Property ScrollBarLook As UltraWinScrollBar.ScrollBarLook
        Public Property SelectedDayAppearance As Appearance
        Public Property ViewStyle As ViewStyle
        Public Property WeekAppearance As Appearance

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property DaysOfYearLook As DaysOfYearLookCollection
            Get
                Return mDays
            End Get
        End Property
    End Class

    Public Class DaysOfYearLookCollection
        Private ReadOnly mLooks As New Dictionary(Of Integer, DayOfYearLook)

        ''' <summary>The look of a day of the year (any year), by date.</summary>
        Default Public ReadOnly Property Item(d As Date) As DayOfYearLook
            Get
                Dim k As Integer = d.Month * 100 + d.Day
                Dim look As DayOfYearLook = Nothing
                If Not mLooks.TryGetValue(k, look) Then
                    look = New DayOfYearLook()
                    mLooks(k) = look
                End If
                Return look
            End Get
        End Property

        Friend Function Find(d As Date) As DayOfYearLook
            Dim look As DayOfYearLook = Nothing
            mLooks.TryGetValue(d.Month * 100 + d.Day, look)
            Return look
        End Function
    End Class

    Public Class DayOfYearLook
        Public Property Appearance As Appearance
    End Class

    Public Class Month
        Private ReadOnly mYear As Year
        Private ReadOnly mNumber As Integer

        Friend Sub New(d As Date)
            mYear = New Year(d.Year)
            mNumber = d.Month
        End Sub

        Public ReadOnly Property MonthNumber As Integer
            Get
                Return mNumber
            End Get
        End Property

        Public ReadOnly Property Year As Year
            Get
                Return mYear
            End Get
        End Property
    End Class

    Public Class Year
        Private ReadOnly mNumber As Integer

        Friend Sub New(n As Integer)
            mNumber = n
        End Sub

        Public ReadOnly Property YearNumber As Integer
            Get
                Return mNumber
            End Get
        End Property
    End Class

    Public Class BeforeMonthScrollEventArgs
        Inherits EventArgs

        Private ReadOnly mNewFirstMonth As Month

        Friend Sub New(m As Month)
            mNewFirstMonth = m
        End Sub

        Public ReadOnly Property NewFirstMonth As Month
            Get
                Return mNewFirstMonth
            End Get
        End Property
    End Class

    ''' <summary>Shared base of the two schedule views: a calendar info (own one until given) and look.</summary>
    Public MustInherit Class ScheduleViewBase
        Inherits Control
        Implements ISupportInitialize

        Private mInfo As UltraCalendarInfo

        Public Property Appearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CalendarLook As UltraCalendarLook

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public Property CalendarInfo As UltraCalendarInfo
            Get
                If mInfo Is Nothing Then
                    mInfo = New UltraCalendarInfo()
                    AddHandler mInfo.Changed, AddressOf InfoChanged
                End If
                Return mInfo
            End Get
            Set(value As UltraCalendarInfo)
                If mInfo IsNot Nothing Then RemoveHandler mInfo.Changed, AddressOf InfoChanged
                mInfo = value
                If mInfo IsNot Nothing Then AddHandler mInfo.Changed, AddressOf InfoChanged
                Invalidate()
            End Set
        End Property

        Private Sub InfoChanged(sender As Object, e As EventArgs)
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

    ''' <summary>Lists the appointments of the active day, one line each; a click selects the one under the mouse.</summary>
    Public Class UltraDayView
        Inherits ScheduleViewBase

        ''' <summary>
        ''' Appointments are drawn as fixed 20-pixel rows under a 22-pixel date header, one row per
        ''' appointment in start order. The time-slot grid of the library's day view is not drawn,
        ''' and the appearance, time-slot, indicator, shadow and dialog properties of this class are
        ''' kept but never read.
        ''' </summary>
        Private Const LineHeight As Integer = 20
        Private Const HeaderHeight As Integer = 22

        Public Property AllDayEventAreaAppearance As Appearance
        Public Property AppointmentShadowVisible As DefaultableBoolean
        Public Property AutoAppointmentDialog As Boolean
        Public Property CurrentTimeIndicatorVisible As DefaultableBoolean
        Public Property DayTextFormat As String
        Public Property NonWorkingHourTimeSlotAppearance As Appearance
        Public Property SelectedTimeSlotAppearance As Appearance
        Public Property SelectedVisibleDayAppearance As Appearance
        Public Property TimeSlotDescriptorAppearance As Appearance
        Public Property TimeSlotDescriptorLabelStyle As TimeSlotDescriptorLabelStyle
        Public Property TimeSlotInterval As TimeSlotInterval
        Public Property UseOsThemes As DefaultableBoolean
        Public Property WorkingHourTimeSlotAppearance As Appearance

        Private Function DayAppointments() As List(Of Appointment)
            Dim d As Date = CalendarInfo.ActiveDay.Date
            Dim l As New List(Of Appointment)
            For Each a As Appointment In CalendarInfo.Appointments.All
                If a.StartDateTime.Date = d Then l.Add(a)
            Next
            l.Sort(Function(x, y) x.StartDateTime.CompareTo(y.StartDateTime))
            Return l
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Dim l As List(Of Appointment) = DayAppointments()
            ' A click at y = 65 gives (65 - 22) \ 20 = 2, the third appointment of the day. A
            ' click on empty space clears the selection. Rows drawn past the control's height
            ' can't be reached.
            Dim i As Integer = (e.Y - HeaderHeight) \ LineHeight
            If e.Y >= HeaderHeight AndAlso i >= 0 AndAlso i < l.Count Then
                CalendarInfo.SelectedAppointments.SetAll(New Appointment() {l(i)})
            Else
                CalendarInfo.SelectedAppointments.SetAll(New Appointment() {})
            End If
            Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            FillBack(g, ClientRectangle, Appearance, Color.White)
            g.FillRectangle(SystemBrushes.Control, 0, 0, Width, HeaderHeight)
            DrawText(g, New Rectangle(4, 0, Width - 8, HeaderHeight), CalendarInfo.ActiveDay.Date.ToString("dddd, d MMMM yyyy"), Font, ForeColor, StringAlignment.Near, StringAlignment.Center)
            Dim sel As Appointment() = CalendarInfo.SelectedAppointments.All
            Dim y As Integer = HeaderHeight
            For Each a As Appointment In DayAppointments()
                Dim r As New Rectangle(2, y + 1, Width - 4, LineHeight - 2)
                Dim selected As Boolean = Array.IndexOf(sel, a) >= 0
                g.FillRectangle(If(selected, SystemBrushes.Highlight, SystemBrushes.Window), r)
                Using b As New SolidBrush(If(a.BarColor.IsEmpty, Color.SteelBlue, a.BarColor))
                    g.FillRectangle(b, r.X, r.Y, 5, r.Height)
                End Using
                DrawText(g, New Rectangle(r.X + 8, r.Y, r.Width - 8, r.Height), a.StartDateTime.ToString("HH:mm") & "  " & a.Subject, Font,
                         If(selected, SystemColors.HighlightText, ForeColor), StringAlignment.Near, StringAlignment.Center)
                y += LineHeight
            Next
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
        End Sub
    End Class

    ''' <summary>Shows the active day's month as a grid of days; a click on a day makes it the active day.</summary>
    Public Class UltraMonthViewMulti
        Inherits ScheduleViewBase

        ''' <summary>
        ''' A single month is drawn: an 18-pixel caption, an 18-pixel row of day names and a grid of
        ''' six weeks of seven days. The library's control can show several months at once. The
        ''' style, popup and flat-mode properties of this class are never read.
        ''' </summary>
        Private Const HeaderHeight As Integer = 36

        Public Event BeforeMonthScroll As EventHandler(Of BeforeMonthScrollEventArgs)

        Public Property DayDisplayStyle As DayDisplayStyle
        Public Property DayOfWeekCaptionStyle As DayOfWeekCaptionStyle
        Public Property MonthHeaderPadding As Size
        Public Property MonthPopupAppearance As Appearance
        Public Property PlaceHoldersVisible As Boolean
        Public Property TrailingDaysVisible As Boolean
        Public Property UseFlatMode As DefaultableBoolean

        ''' <summary>
        ''' The first month is set when the designer ends the control's initialisation (before the
        ''' form's Load): BeforeMonthScroll is raised for it.
        ''' </summary>
        Public Overrides Sub EndInit()
            MyBase.EndInit()
            RaiseEvent BeforeMonthScroll(Me, New BeforeMonthScrollEventArgs(New Month(CalendarInfo.ActiveDay.Date)))
        End Sub

        ''' <summary>Moves the active day by a month or a week; BeforeMonthScroll is raised first when the month changes.</summary>
        Public Function PerformAction(action As MonthViewMultiAction) As Boolean
            Dim d As Date = CalendarInfo.ActiveDay.Date
            Dim n As Date
            Select Case action
                Case MonthViewMultiAction.PreviousMonth : n = d.AddMonths(-1)
                Case MonthViewMultiAction.NextMonth : n = d.AddMonths(1)
                Case MonthViewMultiAction.PreviousWeek : n = d.AddDays(-7)
                Case MonthViewMultiAction.NextWeek : n = d.AddDays(7)
                ' Only these four actions move anything here; every other action is ignored and
                ' returns False.
                Case Else : Return False
            End Select
            MoveTo(n)
            Return True
        End Function

        Private Sub MoveTo(n As Date)
            Dim d As Date = CalendarInfo.ActiveDay.Date
            If n.Year <> d.Year OrElse n.Month <> d.Month Then
                RaiseEvent BeforeMonthScroll(Me, New BeforeMonthScrollEventArgs(New Month(n)))
            End If
            CalendarInfo.SetActiveDay(n)
            Invalidate()
        End Sub

        Private Function CellSize() As Size
            Return New Size(Math.Max(1, Width \ 7), Math.Max(1, (Height - HeaderHeight) \ 6))
        End Function

        Private Function FirstCellDate() As Date
            Dim first As New Date(CalendarInfo.ActiveDay.Date.Year, CalendarInfo.ActiveDay.Date.Month, 1)
            ' The grid starts on the Sunday on or before the 1st, whatever the culture's first day
            ' of the week is. For example, a month beginning on a Wednesday (DayOfWeek 3) starts
            ' its grid three days earlier.
            Return first.AddDays(-CInt(first.DayOfWeek))
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If e.Y >= HeaderHeight Then
                Dim cs As Size = CellSize()
                Dim col As Integer = Math.Min(6, e.X \ cs.Width)
                Dim row As Integer = Math.Min(5, (e.Y - HeaderHeight) \ cs.Height)
                MoveTo(FirstCellDate().AddDays(row * 7 + col))
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            FillBack(g, ClientRectangle, Appearance, BackColor)
            Dim active As Date = CalendarInfo.ActiveDay.Date
            DrawText(g, New Rectangle(0, 0, Width, 18), active.ToString("MMMM yyyy"), Font, ForeColor, StringAlignment.Center, StringAlignment.Center)
            Dim cs As Size = CellSize()
            For c As Integer = 0 To 6
                DrawText(g, New Rectangle(c * cs.Width, 18, cs.Width, 18), Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetShortestDayName(CType(c, DayOfWeek)),
                         Font, SystemColors.GrayText, StringAlignment.Center, StringAlignment.Center)
            Next
            Dim d As Date = FirstCellDate()
            For r As Integer = 0 To 5
                For c As Integer = 0 To 6
                    Dim cell As New Rectangle(c * cs.Width, HeaderHeight + r * cs.Height, cs.Width, cs.Height)
                    If d.Month = active.Month OrElse TrailingDaysVisible Then
                        Dim look As DayOfYearLook = If(CalendarLook Is Nothing, Nothing, CalendarLook.DaysOfYearLook.Find(d))
                        If d = active Then
                            g.FillRectangle(SystemBrushes.Highlight, cell)
                        ElseIf look IsNot Nothing Then
                            FillBack(g, cell, look.Appearance, BackColor)
                        End If
                        DrawText(g, cell, d.Day.ToString(), Font, If(d = active, SystemColors.HighlightText, ForeOf(If(look Is Nothing, Nothing, look.Appearance), ForeColor)),
                                 StringAlignment.Center, StringAlignment.Center)
                    End If
                    d = d.AddDays(1)
                Next
            Next
        End Sub
    End Class

    Public Enum DayDisplayStyle
        [MultiLine] = 1
    End Enum

    Public Enum DayOfWeekCaptionStyle
        [Full] = 1
    End Enum

    Public Enum TimeSlotDescriptorLabelStyle
        [DateAndTime] = 1
    End Enum

    Public Enum TimeSlotInterval
        [ThirtyMinutes] = 1
    End Enum

    Public Enum ViewStyle
        [OutlookGroupBox] = 1
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinSchedule.MonthViewMulti

    Public Enum MonthViewMultiAction
        [PreviousMonth] = 0
        [NextMonth] = 1
        [PreviousWeek] = 2
        [NextWeek] = 3
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinScrollBar

    Public Class ScrollBarLook
        Public Property Appearance As Appearance
        Public Property TrackAppearance As Appearance
        Public Property ViewStyle As ScrollBarViewStyle
    End Class

    Public Enum ScrollBarViewStyle
        [OutlookGroupBox] = 1
    End Enum

End Namespace
