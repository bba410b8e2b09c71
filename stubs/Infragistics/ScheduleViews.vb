' Stand-in for the Infragistics WinForms library (not served by any registry here): the UltraWinSchedule
' controls the program uses - the month calendar (UltraMonthViewMulti), the month view with appointments
' (UltraMonthViewSingle) and the day view (UltraDayView). They paint the calendar data of Schedule.vb, keep the
' active day and the selections, and raise the events the program handles on the user's clicks and scrolls.
' Written from the callers.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinSchedule

    ''' <summary>What the calendar controls share: calendar info and look (own ones until assigned), repaint on change.</summary>
    Public MustInherit Class UltraScheduleControlBase
        Inherits Control
        Implements ISupportInitialize

        Private mInfo As UltraCalendarInfo
        Private mLook As UltraCalendarLook
        Private mAppearance As New Infragistics.Win.Appearance()

        Protected Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable Or ControlStyles.StandardClick Or ControlStyles.StandardDoubleClick, True)
            BackColor = Color.White
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property CalendarInfo As UltraCalendarInfo
            Get
                If mInfo Is Nothing Then Me.CalendarInfo = New UltraCalendarInfo()
                Return mInfo
            End Get
            Set(ByVal value As UltraCalendarInfo)
                If mInfo IsNot Nothing Then RemoveHandler mInfo.Changed, AddressOf InfoChanged
                mInfo = value
                If mInfo IsNot Nothing Then AddHandler mInfo.Changed, AddressOf InfoChanged
                InfoChanged(True)
            End Set
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property CalendarLook As UltraCalendarLook
            Get
                If mLook Is Nothing Then Me.CalendarLook = New UltraCalendarLook()
                Return mLook
            End Get
            Set(ByVal value As UltraCalendarLook)
                If mLook IsNot Nothing Then RemoveHandler mLook.Changed, AddressOf LookChanged
                mLook = value
                If mLook IsNot Nothing Then AddHandler mLook.Changed, AddressOf LookChanged
                Invalidate()
            End Set
        End Property

        Public Property Appearance As Infragistics.Win.Appearance
            Get
                Return mAppearance
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                mAppearance = If(value, New Infragistics.Win.Appearance())
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' In this stub, every BorderStyle other than None draws the same one-pixel ControlDark
        ''' rectangle (see PaintBorder), and BorderStyleDay is stored but never read. The
        ''' Infragistics controls draw each UIElementBorderStyle in its own way.
        ''' </summary>
        Public Property BorderStyle As Infragistics.Win.UIElementBorderStyle
        Public Property BorderStyleDay As Infragistics.Win.UIElementBorderStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>Called when the calendar data changes; activeDayMoved when the active day is another day now.</summary>
        Protected Overridable Sub InfoChanged(ByVal activeDayMoved As Boolean)
            Invalidate()
        End Sub

        Private Sub LookChanged()
            Invalidate()
        End Sub

        ''' <summary>A font of its own (safe to dispose) for the font data over the control's font.</summary>
        Protected Function OwnFont(ByVal data As Infragistics.Win.FontData) As Font
            Dim f As Font = data.CreateFont(Font)
            If f Is Font Then Return New Font(Font, Font.Style)
            Return f
        End Function

        Protected ReadOnly Property Info As UltraCalendarInfo
            Get
                Return CalendarInfo
            End Get
        End Property

        Protected ReadOnly Property Look As UltraCalendarLook
            Get
                Return CalendarLook
            End Get
        End Property

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            mAppearance.PaintBackground(e.Graphics, ClientRectangle, Color.Empty)
        End Sub

        Protected Sub PaintBorder(ByVal g As Graphics)
            If BorderStyle = Infragistics.Win.UIElementBorderStyle.None Then Exit Sub
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If CanFocus AndAlso Not Focused Then Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If mInfo IsNot Nothing Then RemoveHandler mInfo.Changed, AddressOf InfoChanged
                If mLook IsNot Nothing Then RemoveHandler mLook.Changed, AddressOf LookChanged
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A month grid (header with scroll arrows, day-of-week captions, six weeks of days), shared by both month views.</summary>
    Public MustInherit Class UltraMonthGridBase
        Inherits UltraScheduleControlBase

        Private mFirstMonth As Date = New Date(Date.Today.Year, Date.Today.Month, 1)
        Private mDayOfWeekCaptionStyle As DayOfWeekCaptionStyle
        Protected ArrowWidth As Integer = 18

        Public Property TrailingDaysVisible As Boolean = True

        Public Property DayOfWeekCaptionStyle As DayOfWeekCaptionStyle
            Get
                Return mDayOfWeekCaptionStyle
            End Get
            Set(ByVal value As DayOfWeekCaptionStyle)
                mDayOfWeekCaptionStyle = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The first day of the month shown.</summary>
        Protected Property FirstMonth As Date
            Get
                Return mFirstMonth
            End Get
            Set(ByVal value As Date)
                mFirstMonth = New Date(value.Year, value.Month, 1)
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub InfoChanged(ByVal activeDayMoved As Boolean)
            ' The shown month follows the active day when the program moves it.
            If activeDayMoved Then FirstMonth = Info.ActiveDate
            MyBase.InfoChanged(activeDayMoved)
        End Sub

        Protected ReadOnly Property HeaderHeight As Integer
            Get
                Return Font.Height + 8
            End Get
        End Property

        Protected ReadOnly Property CaptionHeight As Integer
            Get
                Return Font.Height + 4
            End Get
        End Property

        Protected Function GridTop() As Integer
            Return HeaderHeight + CaptionHeight
        End Function

        Protected Function FirstGridDate() As Date
            Dim firstDow As Integer = CInt(Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek)
            Dim offset As Integer = (CInt(mFirstMonth.DayOfWeek) - firstDow + 7) Mod 7
            Return mFirstMonth.AddDays(-offset)
        End Function

        Protected Function CellRect(ByVal index As Integer) As Rectangle
            Dim w As Single = (ClientSize.Width - 2) / 7.0F
            Dim h As Single = (ClientSize.Height - GridTop() - 2) / 6.0F
            Dim col As Integer = index Mod 7
            Dim row As Integer = index \ 7
            Dim x As Integer = 1 + CInt(Math.Floor(col * w))
            Dim y As Integer = GridTop() + CInt(Math.Floor(row * h))
            Return New Rectangle(x, y, 1 + CInt(Math.Floor((col + 1) * w)) - x, GridTop() + CInt(Math.Floor((row + 1) * h)) - y)
        End Function

        ''' <summary>The date under a point of the grid, or Nothing.</summary>
        Protected Function DateAt(ByVal pt As Point) As Date?
            If pt.Y < GridTop() Then Return Nothing
            For i As Integer = 0 To 41
                If CellRect(i).Contains(pt) Then
                    Dim d As Date = FirstGridDate().AddDays(i)
                    If Not TrailingDaysVisible AndAlso d.Month <> mFirstMonth.Month Then Return Nothing
                    Return d
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>-1 or +1 when the point is on a header arrow, else 0.</summary>
        Protected Function ArrowAt(ByVal pt As Point) As Integer
            If pt.Y >= HeaderHeight Then Return 0
            If pt.X < ArrowWidth Then Return -1
            If pt.X > ClientSize.Width - ArrowWidth Then Return 1
            Return 0
        End Function

        Private Function DayCaption(ByVal dow As DayOfWeek) As String
            Dim names As Globalization.DateTimeFormatInfo = Globalization.CultureInfo.CurrentCulture.DateTimeFormat
            Select Case mDayOfWeekCaptionStyle
                Case DayOfWeekCaptionStyle.FirstLetterOfDayName
                    Return names.GetDayName(dow).Substring(0, 1)
                Case DayOfWeekCaptionStyle.MultiLetter
                    Return names.GetAbbreviatedDayName(dow)
                Case Else
                    Return names.GetShortestDayName(dow)
            End Select
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim lk As UltraCalendarLook = Look
            Dim inf As UltraCalendarInfo = Info
            ' Header: month and year between the scroll arrows.
            Dim header As New Rectangle(0, 0, ClientSize.Width, HeaderHeight)
            Dim headerApp As Infragistics.Win.Appearance = lk.App("MonthHeader")
            headerApp.PaintBackground(g, header, SystemColors.ControlLight)
            Dim headerFore As Color = If(headerApp.ForeColor.IsEmpty, ForeColor, headerApp.ForeColor)
            Using f As Font = New Font(Font, FontStyle.Bold), b As New SolidBrush(headerFore)
                Dim sf As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString(mFirstMonth.ToString("MMMM yyyy"), f, b, header, sf)
                g.DrawString("<", f, b, New Rectangle(0, 0, ArrowWidth, HeaderHeight), sf)
                g.DrawString(">", f, b, New Rectangle(ClientSize.Width - ArrowWidth, 0, ArrowWidth, HeaderHeight), sf)
            End Using
            ' Day-of-week captions.
            Dim first As Date = FirstGridDate()
            Dim captionApp As Infragistics.Win.Appearance = lk.App("DayOfWeekHeader")
            Using f As Font = OwnFont(captionApp.FontData), b As New SolidBrush(If(captionApp.ForeColor.IsEmpty, ForeColor, captionApp.ForeColor))
                Dim sf As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                For i As Integer = 0 To 6
                    Dim r As Rectangle = CellRect(i)
                    g.DrawString(DayCaption(first.AddDays(i).DayOfWeek), f, b, New Rectangle(r.X, HeaderHeight, r.Width, CaptionHeight), sf)
                Next
            End Using
            g.DrawLine(SystemPens.ControlDark, 0, GridTop() - 1, ClientSize.Width, GridTop() - 1)
            ' Days.
            For i As Integer = 0 To 41
                Dim d As Date = first.AddDays(i)
                If Not TrailingDaysVisible AndAlso d.Month <> mFirstMonth.Month Then Continue For
                PaintDay(g, CellRect(i), d, lk, inf)
            Next
            PaintBorder(g)
        End Sub

        ''' <summary>Paints one day: its looks (day, day of week, day of year, the date's own), active and selected marks, the number.</summary>
        Protected Overridable Sub PaintDay(ByVal g As Graphics, ByVal r As Rectangle, ByVal d As Date, ByVal lk As UltraCalendarLook, ByVal inf As UltraCalendarInfo)
            Dim back As Color = Color.Empty
            Dim fore As Color = If(d.Month = mFirstMonth.Month, ForeColor, SystemColors.GrayText)
            Dim bold As Infragistics.Win.DefaultableBoolean = Infragistics.Win.DefaultableBoolean.Default
            For Each a As Infragistics.Win.Appearance In lk.DayAppearances(d)
                If Not a.BackColor.IsEmpty Then back = a.BackColor
                If Not a.ForeColor.IsEmpty Then fore = a.ForeColor
                If a.FontData.Bold <> Infragistics.Win.DefaultableBoolean.Default Then bold = a.FontData.Bold
            Next
            If inf.SelectedDayDates.Contains(d.Date) Then
                Dim sel As Color = lk.App("SelectedDay").BackColor
                back = If(sel.IsEmpty, Color.LightSteelBlue, sel)
            End If
            If d.Date = inf.ActiveDate Then
                Dim act As Color = lk.App("ActiveDay").BackColor
                back = If(act.IsEmpty, Color.LightSkyBlue, act)
            End If
            If Not inf.InRange(d) Then fore = SystemColors.GrayText
            If Not back.IsEmpty Then
                Using b As New SolidBrush(back)
                    g.FillRectangle(b, r)
                End Using
            End If
            If d.Date = Date.Today Then g.DrawRectangle(Pens.Firebrick, r.X, r.Y, r.Width - 1, r.Height - 1)
            If d.Date = inf.ActiveDate AndAlso Focused Then ControlPaint.DrawFocusRectangle(g, r)
            Dim style As FontStyle = If(bold = Infragistics.Win.DefaultableBoolean.True, FontStyle.Bold, FontStyle.Regular)
            Using f As New Font(Font, style), b As New SolidBrush(fore)
                PaintDayText(g, r, d, f, b, inf)
            End Using
        End Sub

        Protected MustOverride Sub PaintDayText(ByVal g As Graphics, ByVal r As Rectangle, ByVal d As Date, ByVal f As Font, ByVal b As Brush, ByVal inf As UltraCalendarInfo)
    End Class

    ''' <summary>The month calendar of the timesheet screens: click a day to make it active, scroll months.</summary>
    Public Class UltraMonthViewMulti
        Inherits UltraMonthGridBase

        Public Event BeforeMonthScroll As EventHandler(Of BeforeMonthScrollEventArgs)

        ''' <summary>
        ''' These look and layout settings are stored but never read in this stub. The Infragistics
        ''' month calendar applies them when it paints. This stub also paints a single month, where
        ''' the Infragistics UltraMonthViewMulti can show several months side by side.
        ''' </summary>
        Public Property MonthPopupAppearance As Infragistics.Win.Appearance
        Public Property BorderStyleMonthHeader As Infragistics.Win.UIElementBorderStyle
        Public Property ButtonStyle As Infragistics.Win.UIElementButtonStyle
        Public Property DayDisplayStyle As DayDisplayStyle
        Public Property MonthHeaderPadding As Size
        Public Property PlaceHoldersVisible As Boolean
        Public Property UseFlatMode As Infragistics.Win.DefaultableBoolean

        ''' <summary>
        ''' Does an action: NextDay, Forward and ActiveDown move the active day one day on, PreviousDay, Back and
        ''' ActiveUp one day back; NextMonth and NextMonthMulti move it a month on, PreviousMonth, LastMonth and
        ''' PreviousMonthMulti a month back; ScrollTo.../SpinTo...Month and MonthUp only scroll the shown month by
        ''' one, PreviousYear by twelve, leaving the active day. A move into another month raises BeforeMonthScroll.
        ''' </summary>
        Public Sub PerformAction(ByVal action As MonthViewMulti.MonthViewMultiAction)
            Dim active As Date = Info.ActiveDate
            Select Case action
                Case MonthViewMulti.MonthViewMultiAction.NextDay, MonthViewMulti.MonthViewMultiAction.Forward, MonthViewMulti.MonthViewMultiAction.ActiveDown
                    MoveActiveDay(active.AddDays(1))
                Case MonthViewMulti.MonthViewMultiAction.PreviousDay, MonthViewMulti.MonthViewMultiAction.Back, MonthViewMulti.MonthViewMultiAction.ActiveUp
                    MoveActiveDay(active.AddDays(-1))
                Case MonthViewMulti.MonthViewMultiAction.NextMonth, MonthViewMulti.MonthViewMultiAction.NextMonthMulti
                    MoveActiveDay(active.AddMonths(1))
                Case MonthViewMulti.MonthViewMultiAction.PreviousMonth, MonthViewMulti.MonthViewMultiAction.LastMonth, MonthViewMulti.MonthViewMultiAction.PreviousMonthMulti
                    MoveActiveDay(active.AddMonths(-1))
                Case MonthViewMulti.MonthViewMultiAction.ScrollToNextMonth, MonthViewMulti.MonthViewMultiAction.SpinToNextMonth
                    ScrollMonths(1)
                Case MonthViewMulti.MonthViewMultiAction.ScrollToPreviousMonth, MonthViewMulti.MonthViewMultiAction.SpinToPreviousMonth, MonthViewMulti.MonthViewMultiAction.MonthUp
                    ScrollMonths(-1)
                Case MonthViewMulti.MonthViewMultiAction.PreviousYear
                    ScrollMonths(-12)
            End Select
        End Sub

        ''' <summary>Shows another month, after BeforeMonthScroll (which may cancel). False when not shown.</summary>
        Private Function ShowMonth(ByVal d As Date) As Boolean
            Dim target As New Date(d.Year, d.Month, 1)
            If target = FirstMonth Then Return True
            Dim lastDay As Date = target.AddMonths(1).AddDays(-1)
            If lastDay < Info.MinDate OrElse target > Info.MaxDate Then Return False
            Dim e As New BeforeMonthScrollEventArgs(New Month(target))
            RaiseEvent BeforeMonthScroll(Me, e)
            If e.Cancel Then Return False
            FirstMonth = target
            Return True
        End Function

        Private Sub ScrollMonths(ByVal count As Integer)
            ShowMonth(FirstMonth.AddMonths(count))
        End Sub

        Private Sub MoveActiveDay(ByVal d As Date)
            If d < Info.MinDate Then d = Info.MinDate
            If d > Info.MaxDate Then d = Info.MaxDate
            If Not ShowMonth(d) Then Exit Sub
            Info.SelectDay(d)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then
                Dim arrow As Integer = ArrowAt(e.Location)
                If arrow <> 0 Then
                    ScrollMonths(arrow)
                Else
                    Dim d As Date? = DateAt(e.Location)
                    If d.HasValue AndAlso Info.InRange(d.Value) Then MoveActiveDay(d.Value)
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            ScrollMonths(If(e.Delta > 0, -1, 1))
        End Sub

        Protected Overrides Sub PaintDayText(ByVal g As Graphics, ByVal r As Rectangle, ByVal d As Date, ByVal f As Font, ByVal b As Brush, ByVal inf As UltraCalendarInfo)
            Dim sf As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            g.DrawString(d.Day.ToString(), f, b, r, sf)
        End Sub
    End Class

    ''' <summary>A month of days with the appointments of each day written in it.</summary>
    Public Class UltraMonthViewSingle
        Inherits UltraMonthGridBase

        Private ReadOnly mHits As New List(Of KeyValuePair(Of Rectangle, Appointment))

        Public Event BeforeAppointmentEdit As EventHandler(Of BeforeAppointmentEditEventArgs)

        ''' <summary>
        ''' The display settings below are stored but ignored by this stub. AutoAppointmentDialog
        ''' never opens a dialog here; a double-click on an appointment only raises
        ''' BeforeAppointmentEdit. In the Infragistics month view these settings change what is
        ''' drawn, and AutoAppointmentDialog lets the control show its own appointment dialog.
        ''' </summary>
        Public Property ActivityDisplayStyle As ActivityDisplayStyleEnum
        Public Property AppointmentEndTimeVisible As Boolean
        Public Property AutoAppointmentDialog As Boolean
        Public Property ScrollbarVisible As Boolean
        Public Property DayDisplayStyle As DayDisplayStyleEnum
        Public Property DayOfWeekHeaderDisplayStyle As DayDisplayStyleEnum
        Public Property ShowClickToAddIndicator As Infragistics.Win.DefaultableBoolean
        Public Property TimeDisplayStyle As TimeDisplayStyleEnum
        Public Property WeekendDisplayStyle As WeekendDisplayStyleEnum
        Public Property YearDisplayStyle As YearDisplayStyleEnum

        Public Sub New()
            TrailingDaysVisible = True
        End Sub

        ''' <summary>Shows the month holding the date.</summary>
        Public Sub ScrollDayIntoView(ByVal d As Date, ByVal activate As Boolean)
            FirstMonth = d
        End Sub

        Private Function AppointmentAt(ByVal pt As Point) As Appointment
            For Each hit As KeyValuePair(Of Rectangle, Appointment) In mHits
                If hit.Key.Contains(pt) Then Return hit.Value
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Dim arrow As Integer = ArrowAt(e.Location)
            If arrow <> 0 Then
                If e.Button = MouseButtons.Left Then
                    Dim target As Date = Info.ActiveDate.AddMonths(arrow)
                    ScrollDayIntoView(target, True)
                    Info.SelectDay(target)
                End If
            Else
                Dim d As Date? = DateAt(e.Location)
                If d.HasValue AndAlso Info.InRange(d.Value) Then
                    Dim appt As Appointment = AppointmentAt(e.Location)
                    Info.SelectAppointment(appt, False)
                    Info.SelectDay(d.Value)
                    If appt IsNot Nothing AndAlso e.Button = MouseButtons.Left AndAlso e.Clicks = 2 Then
                        RaiseEvent BeforeAppointmentEdit(Me, New BeforeAppointmentEditEventArgs(appt))
                    End If
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            mHits.Clear()
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub PaintDayText(ByVal g As Graphics, ByVal r As Rectangle, ByVal d As Date, ByVal f As Font, ByVal b As Brush, ByVal inf As UltraCalendarInfo)
            Dim lineHeight As Integer = Font.Height + 1
            g.DrawRectangle(SystemPens.ControlLight, r.X, r.Y, r.Width - 1, r.Height - 1)
            g.DrawString(d.Day.ToString(), f, b, r.X + 2, r.Y + 1)
            Dim y As Integer = r.Y + lineHeight + 1
            For Each a As Appointment In inf.Appointments.List
                ' An appointment is listed only under the date it starts on, so in this stub an
                ' appointment that runs over several days shows on its first day alone. The
                ' Infragistics month view draws such an appointment across each day it covers.
                If a.StartDateTime.Date <> d.Date Then Continue For
                If y + lineHeight > r.Bottom Then Exit For
                Dim app As Infragistics.Win.Appearance = a.AppearanceData
                Dim line As New Rectangle(r.X + 2, y, r.Width - 4, lineHeight)
                If inf.SelectedAppointmentList.Contains(a) Then g.FillRectangle(SystemBrushes.Highlight, line)
                Dim fore As Color = If(inf.SelectedAppointmentList.Contains(a), SystemColors.HighlightText, If(app.ForeColor.IsEmpty, ForeColor, app.ForeColor))
                Using af As Font = OwnFont(app.FontData), ab As New SolidBrush(fore)
                    Dim text As String = a.Subject.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)(0)
                    g.DrawString(text, af, ab, line, New StringFormat(StringFormatFlags.NoWrap) With {.Trimming = StringTrimming.EllipsisCharacter})
                End Using
                mHits.Add(New KeyValuePair(Of Rectangle, Appointment)(line, a))
                y += lineHeight
            Next
        End Sub
    End Class

    Public Class TimeSlotsCollection
        Private ReadOnly mView As UltraDayView

        Friend Sub New(ByVal view As UltraDayView)
            mView = view
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mView.SlotCount
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TimeSlot
            Get
                If index < 0 OrElse index >= Count Then Throw New ArgumentOutOfRangeException("index")
                Return mView.SlotOf(index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' One day in time slots: the appointments of the calendar info laid out by their time of day, selection of
    ''' appointments (click) and of a run of time slots (click or drag), scrolled with the bar or the wheel.
    ''' </summary>
    Public Class UltraDayView
        Inherits UltraScheduleControlBase

        Private ReadOnly mSlots As TimeSlotsCollection
        Private ReadOnly mScroll As New VScrollBar()
        Private mInterval As TimeSlotInterval = TimeSlotInterval.ThirtyMinutes
        Private mSelStart As Integer = -1
        Private mSelEnd As Integer = -1
        Private mAnchor As Integer = -1
        Private mDragging As Boolean
        Private mDayTextFormat As String = "D"
        Private ReadOnly mHits As New List(Of KeyValuePair(Of Rectangle, Appointment))

        Public Event BeforeTimeSlotSelectionChanged As EventHandler(Of BeforeTimeSlotSelectionChangedEventArgs)
        Public Event AfterTimeSlotSelectionChanged As EventHandler

        ''' <summary>
        ''' OnPaint reads only the back colors of the working-hour, non-working-hour, selected-slot
        ''' and descriptor appearances. AllDayEventAreaAppearance, SelectedVisibleDayAppearance,
        ''' AppointmentShadowVisible, UseOsThemes and AutoAppointmentDialog are stored but ignored.
        ''' This stub draws no all-day event area and opens no appointment dialog, unlike the
        ''' Infragistics day view.
        ''' </summary>
        Public Property AllDayEventAreaAppearance As Infragistics.Win.Appearance
        Public Property NonWorkingHourTimeSlotAppearance As Infragistics.Win.Appearance
        Public Property SelectedTimeSlotAppearance As Infragistics.Win.Appearance
        Public Property SelectedVisibleDayAppearance As Infragistics.Win.Appearance
        Public Property TimeSlotDescriptorAppearance As Infragistics.Win.Appearance
        Public Property WorkingHourTimeSlotAppearance As Infragistics.Win.Appearance
        Public Property AppointmentShadowVisible As Infragistics.Win.DefaultableBoolean
        Public Property CurrentTimeIndicatorVisible As Infragistics.Win.DefaultableBoolean
        Public Property UseOsThemes As Infragistics.Win.DefaultableBoolean
        Public Property AutoAppointmentDialog As Boolean
        Public Property TimeSlotDescriptorLabelStyle As TimeSlotDescriptorLabelStyle

        Public Sub New()
            mSlots = New TimeSlotsCollection(Me)
            mScroll.Dock = DockStyle.Right
            AddHandler mScroll.ValueChanged, Sub(s, e) Invalidate()
            Controls.Add(mScroll)
            ' Working hours start at 09:00; that slot is the selection until the user picks another.
            mSelStart = 9 * 60 \ CInt(mInterval)
            mSelEnd = mSelStart
            UpdateScroll()
            mScroll.Value = Math.Min(mSelStart, mScroll.Maximum)
        End Sub

        Public Property TimeSlotInterval As TimeSlotInterval
            Get
                Return mInterval
            End Get
            Set(ByVal value As TimeSlotInterval)
                Dim startTime As Integer = mSelStart * CInt(mInterval)
                Dim endTime As Integer = (mSelEnd + 1) * CInt(mInterval)
                mInterval = value
                mSelStart = startTime \ CInt(value)
                mSelEnd = Math.Max(mSelStart, (endTime - 1) \ CInt(value))
                UpdateScroll()
                Invalidate()
            End Set
        End Property

        ''' <summary>The day header text: the visible day written with this .NET date format.</summary>
        Public Property DayTextFormat As String
            Get
                Return mDayTextFormat
            End Get
            Set(ByVal value As String)
                mDayTextFormat = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property TimeSlots As TimeSlotsCollection
            Get
                Return mSlots
            End Get
        End Property

        Public Property FirstVisibleTimeSlot As TimeSlot
            Get
                Return SlotOf(mScroll.Value)
            End Get
            Set(ByVal value As TimeSlot)
                If value Is Nothing Then Exit Property
                mScroll.Value = Math.Max(mScroll.Minimum, Math.Min(value.Index, mScroll.Maximum - mScroll.LargeChange + 1))
            End Set
        End Property

        ''' <summary>The selected slots of the visible day; EndDateTime is one second before the last slot ends.</summary>
        Public ReadOnly Property SelectedTimeSlotRange As TimeSlotRange
            Get
                If mSelStart < 0 Then Return Nothing
                Return New TimeSlotRange(SlotOf(mSelStart).StartTime, SlotOf(mSelEnd).EndTime.AddSeconds(-1))
            End Get
        End Property

        Friend ReadOnly Property SlotCount As Integer
            Get
                Return 24 * 60 \ CInt(mInterval)
            End Get
        End Property

        Friend Function SlotOf(ByVal index As Integer) As TimeSlot
            ' Every slot is built on the active date, so this stub shows exactly one day. The
            ' Infragistics day view shows a column for each selected day of the calendar info.
            Dim day As Date = Info.ActiveDate
            Return New TimeSlot(index, day.AddMinutes(index * CInt(mInterval)), day.AddMinutes((index + 1) * CInt(mInterval)))
        End Function

        Private ReadOnly Property SlotHeight As Integer
            Get
                Return Font.Height + 6
            End Get
        End Property

        Private ReadOnly Property HeaderHeight As Integer
            Get
                Return Font.Height + 8
            End Get
        End Property

        Private ReadOnly Property LabelWidth As Integer
            Get
                Return TextRenderer.MeasureText("00:00 AM", Font).Width + 8
            End Get
        End Property

        Private Sub UpdateScroll()
            Dim visible As Integer = Math.Max(1, (ClientSize.Height - HeaderHeight) \ SlotHeight)
            mScroll.Minimum = 0
            mScroll.LargeChange = visible
            mScroll.SmallChange = 1
            mScroll.Maximum = Math.Max(0, SlotCount - 1)
            If mScroll.Value > Math.Max(0, SlotCount - visible) Then mScroll.Value = Math.Max(0, SlotCount - visible)
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpdateScroll()
        End Sub

        Private Function SlotTop(ByVal index As Integer) As Integer
            Return HeaderHeight + (index - mScroll.Value) * SlotHeight
        End Function

        Private Function SlotAt(ByVal y As Integer) As Integer
            Dim i As Integer = mScroll.Value + CInt(Math.Floor((y - HeaderHeight) / CDbl(SlotHeight)))
            Return Math.Max(0, Math.Min(SlotCount - 1, i))
        End Function

        ''' <summary>Minutes from midnight of a time; the time of day only, whatever date it carries.</summary>
        Private Shared Function MinutesOf(ByVal d As Date) As Double
            Return d.TimeOfDay.TotalMinutes
        End Function

        Private Function AppointmentAt(ByVal pt As Point) As Appointment
            For i As Integer = mHits.Count - 1 To 0 Step -1
                If mHits(i).Key.Contains(pt) Then Return mHits(i).Value
            Next
            Return Nothing
        End Function

        Private Sub SetSelection(ByVal first As Integer, ByVal last As Integer)
            If first > last Then
                Dim t As Integer = first
                first = last
                last = t
            End If
            If first = mSelStart AndAlso last = mSelEnd Then Exit Sub
            Dim proposed As New TimeSlotRange(SlotOf(first).StartTime, SlotOf(last).EndTime.AddSeconds(-1))
            Dim e As New BeforeTimeSlotSelectionChangedEventArgs(proposed)
            RaiseEvent BeforeTimeSlotSelectionChanged(Me, e)
            If e.Cancel Then Exit Sub
            mSelStart = first
            mSelEnd = last
            Invalidate()
            RaiseEvent AfterTimeSlotSelectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If e.Y >= HeaderHeight AndAlso e.X >= LabelWidth Then
                Dim appt As Appointment = AppointmentAt(e.Location)
                If appt IsNot Nothing Then
                    Dim add As Boolean = (ModifierKeys And Keys.Control) = Keys.Control AndAlso e.Button = MouseButtons.Left
                    If Not (e.Button = MouseButtons.Right AndAlso Info.SelectedAppointmentList.Contains(appt)) Then Info.SelectAppointment(appt, add)
                Else
                    Info.SelectAppointment(Nothing, False)
                    Dim slot As Integer = SlotAt(e.Y)
                    If e.Button = MouseButtons.Left Then
                        If (ModifierKeys And Keys.Shift) = Keys.Shift AndAlso mAnchor >= 0 Then
                            SetSelection(mAnchor, slot)
                        Else
                            mAnchor = slot
                            SetSelection(slot, slot)
                        End If
                        mDragging = True
                    ElseIf slot < mSelStart OrElse slot > mSelEnd Then
                        mAnchor = slot
                        SetSelection(slot, slot)
                    End If
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If mDragging AndAlso e.Button = MouseButtons.Left AndAlso mAnchor >= 0 Then
                If e.Y < HeaderHeight AndAlso mScroll.Value > 0 Then mScroll.Value -= 1
                If e.Y > ClientSize.Height AndAlso mScroll.Value < mScroll.Maximum - mScroll.LargeChange + 1 Then mScroll.Value += 1
                SetSelection(mAnchor, SlotAt(e.Y))
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            mDragging = False
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim v As Integer = mScroll.Value - Math.Sign(e.Delta) * 3
            mScroll.Value = Math.Max(0, Math.Min(v, Math.Max(0, mScroll.Maximum - mScroll.LargeChange + 1)))
        End Sub

        Private Function HeaderText() As String
            Dim day As Date = Info.ActiveDate
            If String.IsNullOrEmpty(mDayTextFormat) Then Return day.ToLongDateString()
            Try
                Return day.ToString(mDayTextFormat)
            Catch ex As FormatException
                Return mDayTextFormat
            End Try
        End Function

        Private Shared Function BackOf(ByVal app As Infragistics.Win.Appearance, ByVal fallback As Color) As Color
            If app Is Nothing OrElse app.BackColor.IsEmpty Then Return fallback
            Return app.BackColor
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim inf As UltraCalendarInfo = Info
            Dim width As Integer = ClientSize.Width - mScroll.Width
            Dim labelW As Integer = LabelWidth
            Dim sh As Integer = SlotHeight
            mHits.Clear()
            ' Time slots: working hours 09:00-17:00, the selection, and a label at each hour.
            Dim working As Color = BackOf(WorkingHourTimeSlotAppearance, Color.White)
            Dim nonWorking As Color = BackOf(NonWorkingHourTimeSlotAppearance, Color.FromArgb(255, 244, 188))
            Dim selected As Color = BackOf(SelectedTimeSlotAppearance, SystemColors.Highlight)
            Dim labelBack As Color = BackOf(TimeSlotDescriptorAppearance, SystemColors.Control)
            Using wb As New SolidBrush(working), nb As New SolidBrush(nonWorking), sb As New SolidBrush(selected), lb As New SolidBrush(labelBack)
                For i As Integer = mScroll.Value To SlotCount - 1
                    Dim top As Integer = SlotTop(i)
                    If top > ClientSize.Height Then Exit For
                    Dim minutes As Integer = i * CInt(mInterval)
                    Dim r As New Rectangle(labelW, top, width - labelW, sh)
                    ' Working hours are fixed at 09:00 to 17:00 in this stub. The Infragistics day
                    ' view takes them from the work-day start and end times set for each day of
                    ' the week on the calendar info.
                    Dim brush As Brush = If(minutes >= 9 * 60 AndAlso minutes < 17 * 60, wb, nb)
                    If i >= mSelStart AndAlso i <= mSelEnd Then brush = sb
                    g.FillRectangle(brush, r)
                    g.DrawLine(If(minutes Mod 60 = 0, SystemPens.ControlDark, SystemPens.ControlLight), labelW, top, width, top)
                    g.FillRectangle(lb, 0, top, labelW, sh)
                    If minutes Mod 60 = 0 OrElse TimeSlotDescriptorLabelStyle <> TimeSlotDescriptorLabelStyle.Default Then
                        Dim label As String = Date.Today.AddMinutes(minutes).ToShortTimeString()
                        If minutes Mod 60 <> 0 Then label = Date.Today.AddMinutes(minutes).ToString("mm")
                        TextRenderer.DrawText(g, label, Font, New Rectangle(0, top, labelW - 4, sh), ForeColor, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
                    End If
                Next
            End Using
            g.DrawLine(SystemPens.ControlDark, labelW - 1, HeaderHeight, labelW - 1, ClientSize.Height)
            ' Appointments, side by side where they overlap.
            Dim items As New List(Of Appointment)(inf.Appointments.List)
            items.Sort(Function(a, b) MinutesOf(a.StartDateTime).CompareTo(MinutesOf(b.StartDateTime)))
            Dim columns As New List(Of Double)
            Dim colOf As New Dictionary(Of Appointment, Integer)
            For Each a As Appointment In items
                Dim startMin As Double = MinutesOf(a.StartDateTime)
                Dim c As Integer = columns.FindIndex(Function(endMin) endMin <= startMin)
                If c < 0 Then
                    columns.Add(0)
                    c = columns.Count - 1
                End If
                columns(c) = EndMinutes(a)
                colOf(a) = c
            Next
            Dim colW As Integer = If(columns.Count = 0, 0, Math.Max(20, (width - labelW - 8) \ columns.Count))
            Dim apptApp As Infragistics.Win.Appearance = Look.App("Appointment")
            For Each a As Appointment In items
                Dim y1 As Integer = HeaderHeight + CInt((MinutesOf(a.StartDateTime) / CInt(mInterval) - mScroll.Value) * sh)
                Dim y2 As Integer = HeaderHeight + CInt((EndMinutes(a) / CInt(mInterval) - mScroll.Value) * sh)
                Dim r As New Rectangle(labelW + 4 + colOf(a) * colW, y1 + 1, colW - 4, Math.Max(sh - 2, y2 - y1 - 2))
                Dim isSel As Boolean = inf.SelectedAppointmentList.Contains(a)
                Using back As New SolidBrush(BackOf(apptApp, Color.White))
                    g.FillRectangle(back, r)
                End Using
                Using bar As New SolidBrush(If(a.BarColor.IsEmpty, Color.RoyalBlue, a.BarColor))
                    g.FillRectangle(bar, r.X, r.Y, 6, r.Height)
                End Using
                g.DrawRectangle(If(isSel, New Pen(Color.Black, 2), Pens.Gray), r)
                Dim textRect As New Rectangle(r.X + 8, r.Y + 2, r.Width - 10, r.Height - 4)
                Dim img As Image = TryCast(a.AppearanceData.Image, Image)
                If img IsNot Nothing Then
                    g.DrawImage(img, New Rectangle(r.Right - 18, r.Y + 2, 16, 16))
                    textRect.Width -= 18
                End If
                Dim fore As Color = If(a.AppearanceData.ForeColor.IsEmpty, ForeColor, a.AppearanceData.ForeColor)
                Using f As Font = OwnFont(a.AppearanceData.FontData)
                    TextRenderer.DrawText(g, a.Subject, f, textRect, fore, TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis)
                End Using
                mHits.Add(New KeyValuePair(Of Rectangle, Appointment)(r, a))
            Next
            ' Current time on today's view.
            If CurrentTimeIndicatorVisible = Infragistics.Win.DefaultableBoolean.True AndAlso inf.ActiveDate = Date.Today Then
                Dim y As Integer = HeaderHeight + CInt((MinutesOf(Date.Now) / CInt(mInterval) - mScroll.Value) * sh)
                g.DrawLine(Pens.OrangeRed, labelW, y, width, y)
            End If
            ' Day header over everything.
            Dim header As New Rectangle(0, 0, width, HeaderHeight)
            Look.App("DayHeader").PaintBackground(g, header, SystemColors.ControlLight)
            TextRenderer.DrawText(g, HeaderText(), Font, header, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            g.DrawLine(SystemPens.ControlDark, 0, HeaderHeight - 1, width, HeaderHeight - 1)
            PaintBorder(g)
        End Sub

        ''' <summary>End as minutes of the day; an end on a later date (or at midnight after the start) is the day's end.</summary>
        Private Shared Function EndMinutes(ByVal a As Appointment) As Double
            Dim startMin As Double = MinutesOf(a.StartDateTime)
            Dim endMin As Double = MinutesOf(a.EndDateTime)
            If a.EndDateTime.Date > a.StartDateTime.Date AndAlso endMin <= startMin Then endMin = 24 * 60
            Return Math.Max(endMin, startMin)
        End Function
    End Class

End Namespace
