' Stand-in for the Infragistics WinForms library (not served by any registry here): the UltraWinSchedule data
' side the program uses - calendar info (days, active day, appointments, selection, date range), calendar look
' (appearances, day looks), appointments, the event arguments and the enums. The controls are in
' ScheduleViews.vb. Called members only; written from the callers.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinSchedule

    ''' <summary>
    ''' Imitates the UltraWinSchedule data classes with dictionaries and lists, and reports every
    ''' change through the Friend Changed events of UltraCalendarInfo and UltraCalendarLook. Unlike
    ''' the library, many getters raise those events even when the caller only reads.
    ''' </summary>
    Public Enum ActivityDisplayStyleEnum
        Inherit = 0
        Appointments
        Bars
        None
    End Enum

    Public Enum DayDisplayStyle
        [Default] = 0
        DayNumberOnly
        CurrentMonthOnly
        CurrentScheduleFormat
    End Enum

    Public Enum DayDisplayStyleEnum
        Inherit = 0
        None
        System
        CurrentMonth
        TextualDate
        WrittenTextualDate
        Expandable
    End Enum

    Public Enum DayOfWeekCaptionStyle
        [Default] = 0
        FirstLetterOfDayName
        ShortDescription
        MultiLetter
    End Enum

    Public Enum TimeDisplayStyleEnum
        System = 0
        Always
        Hidden
        None
        WrittenTextual
    End Enum

    Public Enum TimeSlotDescriptorLabelStyle
        [Default] = 0
        TimeOnly
        ShortTime
        [End]
    End Enum

    ''' <summary>Length of a day view time slot; the value is the number of minutes.</summary>
    Public Enum TimeSlotInterval
        FiveMinutes = 5
        TenMinutes = 10
        FifteenMinutes = 15
        ThirtyMinutes = 30
        Minutes30 = 30
        SixtyMinutes = 60
    End Enum

    Public Enum ViewStyle
        Standard = 0
        Office2007
    End Enum

    Public Enum WeekendDisplayStyleEnum
        System = 0
        Full
        Compressed
    End Enum

    Public Enum YearDisplayStyleEnum
        System = 0
        Hidden
        TextualDate
        BoldFullYear
    End Enum

    Public Class Year
        Private ReadOnly mYear As Integer

        Friend Sub New(ByVal year As Integer)
            mYear = year
        End Sub

        Public ReadOnly Property YearNumber As Integer
            Get
                Return mYear
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return mYear.ToString()
        End Function
    End Class

    Public Class Month
        Private ReadOnly mFirst As Date

        Friend Sub New(ByVal d As Date)
            mFirst = New Date(d.Year, d.Month, 1)
        End Sub

        Public ReadOnly Property MonthNumber As Integer
            Get
                Return mFirst.Month
            End Get
        End Property

        Public ReadOnly Property DaysInMonth As Integer
            Get
                Return Date.DaysInMonth(mFirst.Year, mFirst.Month)
            End Get
        End Property

        Public ReadOnly Property Year As Year
            Get
                Return New Year(mFirst.Year)
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return mFirst.ToString("MMMM - yyyy")
        End Function
    End Class

    Public Class Day
        Private ReadOnly mOwner As UltraCalendarInfo
        Private ReadOnly mDate As Date

        Friend Sub New(ByVal owner As UltraCalendarInfo, ByVal d As Date)
            mOwner = owner
            mDate = d.Date
        End Sub

        Public ReadOnly Property [Date] As Date
            Get
                Return mDate
            End Get
        End Property

        Public ReadOnly Property Month As Month
            Get
                Return New Month(mDate)
            End Get
        End Property

        ''' <summary>Whether the day is among the calendar's selected days.</summary>
        Public Property Selected As Boolean
            Get
                Return mOwner IsNot Nothing AndAlso mOwner.SelectedDayDates.Contains(mDate)
            End Get
            Set(ByVal value As Boolean)
                If mOwner Is Nothing Then Exit Property
                If value Then mOwner.SelectedDayDates.Add(mDate) Else mOwner.SelectedDayDates.Remove(mDate)
                mOwner.OnChanged(False)
            End Set
        End Property
    End Class

    ''' <summary>An entry in the calendar: a time range with a subject, shown by the views.</summary>
    Public Class Appointment
        Private mStart As Date
        Private mEnd As Date
        Private mSubject As String = ""
        Private mBarColor As Color = Color.Empty
        Private ReadOnly mAppearance As New Infragistics.Win.Appearance()
        Friend Owner As UltraCalendarInfo

        Public Sub New(ByVal startDateTime As Date, ByVal endDateTime As Date)
            mStart = startDateTime
            mEnd = endDateTime
        End Sub

        Public Property StartDateTime As Date
            Get
                Return mStart
            End Get
            Set(ByVal value As Date)
                mStart = value
                Notify()
            End Set
        End Property

        Public Property EndDateTime As Date
            Get
                Return mEnd
            End Get
            Set(ByVal value As Date)
                mEnd = value
                Notify()
            End Set
        End Property

        Public Property Subject As String
            Get
                Return mSubject
            End Get
            Set(ByVal value As String)
                mSubject = If(value, "")
                Notify()
            End Set
        End Property

        Public Property BarColor As Color
            Get
                Return mBarColor
            End Get
            Set(ByVal value As Color)
                mBarColor = value
                Notify()
            End Set
        End Property

        Public ReadOnly Property Appearance As Infragistics.Win.Appearance
            Get
                ' In this stub, merely reading Appearance raises the owning calendar's Changed
                ' notice (activeDayMoved False), whether or not the appearance is then edited;
                ' reading a property in the library raises no change notice.
                Notify()
                Return mAppearance
            End Get
        End Property

        Public Property DataKey As Object
        Public Property Locked As Boolean

        ''' <summary>The day the appointment starts on.</summary>
        Public ReadOnly Property Day As Day
            Get
                If Owner Is Nothing Then Return New Day(Nothing, mStart)
                Return Owner.GetDay(mStart, True)
            End Get
        End Property

        Friend ReadOnly Property AppearanceData As Infragistics.Win.Appearance
            Get
                Return mAppearance
            End Get
        End Property

        Private Sub Notify()
            If Owner IsNot Nothing Then Owner.OnChanged(False)
        End Sub
    End Class

    Public Class AppointmentsCollection
        Implements IEnumerable

        Private ReadOnly mOwner As UltraCalendarInfo
        Private ReadOnly mList As New List(Of Appointment)

        Friend Sub New(ByVal owner As UltraCalendarInfo)
            mOwner = owner
        End Sub

        Public Function Add(ByVal appointment As Appointment) As Appointment
            appointment.Owner = mOwner
            mList.Add(appointment)
            mOwner.OnChanged(False)
            Return appointment
        End Function

        ''' <summary>Adds an appointment for the whole of the given day.</summary>
        Public Function Add(ByVal day As Date, ByVal subject As String) As Appointment
            Dim a As New Appointment(day.Date, day.Date)
            a.Subject = subject
            Return Add(a)
        End Function

        Public Sub Clear()
            For Each a As Appointment In mList
                a.Owner = Nothing
            Next
            mList.Clear()
            mOwner.SelectedAppointmentList.Clear()
            mOwner.OnChanged(False)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Appointment
            Get
                ' In this stub, reading an item by index raises the owner's Changed notice; the
                ' library's collection indexer only returns the item.
                mOwner.OnChanged(False)
                Return mList(index)
            End Get
        End Property

        Friend ReadOnly Property List As List(Of Appointment)
            Get
                Return mList
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    ''' <summary>The appointments the user has selected in a view. Reading past the end throws.</summary>
    Public Class SelectedAppointmentsCollection
        Private ReadOnly mOwner As UltraCalendarInfo

        Friend Sub New(ByVal owner As UltraCalendarInfo)
            mOwner = owner
        End Sub

        Public ReadOnly Property All As Object()
            Get
                Return mOwner.SelectedAppointmentList.ToArray()
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mOwner.SelectedAppointmentList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Appointment
            Get
                Return mOwner.SelectedAppointmentList(index)
            End Get
        End Property
    End Class

    ''' <summary>Binding settings of the calendar data (the program binds nothing; kept for the designer).</summary>
    Public Class CalendarInfoDataBindings
        Public Property BindingContextControl As Control
    End Class

    ''' <summary>The calendar's data: days, the active day, appointments, selections and the allowed date range.</summary>
    Public Class UltraCalendarInfo
        Inherits Component

        Private ReadOnly mDays As New Dictionary(Of Date, Day)
        Private ReadOnly mAppointments As AppointmentsCollection
        Private ReadOnly mSelected As SelectedAppointmentsCollection
        Private mActive As Date = Date.Today
        Private mMinDate As Date = #1/1/1900#
        Private mMaxDate As Date = #12/31/2099#
        Friend ReadOnly SelectedDayDates As New HashSet(Of Date)
        Friend ReadOnly SelectedAppointmentList As New List(Of Appointment)

        ''' <summary>Raised when anything shown changes; the argument says whether the active day moved.</summary>
        Friend Event Changed(ByVal activeDayMoved As Boolean)

        Public Sub New()
            mAppointments = New AppointmentsCollection(Me)
            mSelected = New SelectedAppointmentsCollection(Me)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property AllowAllDayEvents As Boolean = True
        Public Property LogicalDayOffset As TimeSpan
        Public ReadOnly Property DataBindingsForAppointments As New CalendarInfoDataBindings()
        Public ReadOnly Property DataBindingsForOwners As New CalendarInfoDataBindings()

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

        Public Property MinDate As Date
            Get
                Return mMinDate
            End Get
            Set(ByVal value As Date)
                mMinDate = value.Date
                If mMaxDate < mMinDate Then mMaxDate = mMinDate
                SetActive(mActive)
            End Set
        End Property

        Public Property MaxDate As Date
            Get
                Return mMaxDate
            End Get
            Set(ByVal value As Date)
                mMaxDate = value.Date
                If mMinDate > mMaxDate Then mMinDate = mMaxDate
                SetActive(mActive)
            End Set
        End Property

        ''' <summary>The day with focus; kept within MinDate and MaxDate.</summary>
        Public Property ActiveDay As Day
            Get
                Return GetDay(mActive, True)
            End Get
            Set(ByVal value As Day)
                If value IsNot Nothing Then SetActive(value.Date)
            End Set
        End Property

        ''' <summary>The Day object for a date (one object per date).</summary>
        Public Function GetDay(ByVal d As Date, ByVal createIfMissing As Boolean) As Day
            Dim result As Day = Nothing
            If mDays.TryGetValue(d.Date, result) Then Return result
            If Not createIfMissing Then Return Nothing
            result = New Day(Me, d)
            mDays.Add(d.Date, result)
            Return result
        End Function

        Friend ReadOnly Property ActiveDate As Date
            Get
                Return mActive
            End Get
        End Property

        Friend Function InRange(ByVal d As Date) As Boolean
            Return d.Date >= mMinDate AndAlso d.Date <= mMaxDate
        End Function

        Friend Sub SetActive(ByVal d As Date)
            d = d.Date
            If d < mMinDate Then d = mMinDate
            If d > mMaxDate Then d = mMaxDate
            Dim moved As Boolean = (d <> mActive)
            mActive = d
            OnChanged(moved)
        End Sub

        ''' <summary>Makes one day the active and only selected day, as a click on it does.</summary>
        Friend Sub SelectDay(ByVal d As Date)
            SelectedDayDates.Clear()
            SetActive(d)
            SelectedDayDates.Add(mActive)
            OnChanged(False)
        End Sub

        Friend Sub SelectAppointment(ByVal a As Appointment, ByVal add As Boolean)
            If Not add Then SelectedAppointmentList.Clear()
            If a IsNot Nothing AndAlso Not SelectedAppointmentList.Contains(a) Then SelectedAppointmentList.Add(a)
            OnChanged(False)
        End Sub

        Friend Sub OnChanged(ByVal activeDayMoved As Boolean)
            RaiseEvent Changed(activeDayMoved)
        End Sub
    End Class

    ''' <summary>Look of one day (GetDayLook) or one day of the year (DaysOfYearLook).</summary>
    Public Class DayLook
        Private mAppearance As New Infragistics.Win.Appearance()
        Private ReadOnly mLook As UltraCalendarLook

        Friend Sub New(ByVal look As UltraCalendarLook)
            mLook = look
        End Sub

        Public Property Appearance As Infragistics.Win.Appearance
            Get
                ' Reading this property raises the look's Changed notice in this stub, even if the
                ' appearance is left untouched, which the library does not do on a plain read.
                mLook.OnChanged()
                Return mAppearance
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                mAppearance = value
                mLook.OnChanged()
            End Set
        End Property

        Friend ReadOnly Property AppearanceData As Infragistics.Win.Appearance
            Get
                Return mAppearance
            End Get
        End Property
    End Class

    ''' <summary>Looks for days of the year, keyed by month and day; Reset removes them all.</summary>
    Public Class DaysOfYearLookCollection
        Private ReadOnly mLook As UltraCalendarLook
        Private ReadOnly mLooks As New Dictionary(Of Integer, DayLook)

        Friend Sub New(ByVal look As UltraCalendarLook)
            mLook = look
        End Sub

        Default Public ReadOnly Property Item(ByVal d As Date) As DayLook
            Get
                Dim result As DayLook = Nothing
                If Not mLooks.TryGetValue(KeyOf(d), result) Then
                    result = New DayLook(mLook)
                    mLooks.Add(KeyOf(d), result)
                End If
                ' Reading an entry here creates a DayLook for that month and day when none exists
                ' yet, then raises the look's Changed notice on every read, not only when a look
                ' is added.
                mLook.OnChanged()
                Return result
            End Get
        End Property

        Public Sub Reset()
            mLooks.Clear()
            mLook.OnChanged()
        End Sub

        Friend Function Find(ByVal d As Date) As DayLook
            Dim result As DayLook = Nothing
            mLooks.TryGetValue(KeyOf(d), result)
            Return result
        End Function

        Private Shared Function KeyOf(ByVal d As Date) As Integer
            Return d.Month * 100 + d.Day
        End Function
    End Class

    Public Class DayOfWeekLook
        Private ReadOnly mDayOfWeek As System.DayOfWeek

        Public Sub New(ByVal dayOfWeek As System.DayOfWeek)
            mDayOfWeek = dayOfWeek
        End Sub

        Public ReadOnly Property DayOfWeek As System.DayOfWeek
            Get
                Return mDayOfWeek
            End Get
        End Property

        Public Property Appearance As New Infragistics.Win.Appearance()
        Public Property HeaderAppearance As New Infragistics.Win.Appearance()
    End Class

    Public Class DaysOfWeekLookCollection
        Private ReadOnly mLooks As New Dictionary(Of System.DayOfWeek, DayOfWeekLook)

        Public Sub Add(ByVal look As DayOfWeekLook)
            mLooks(look.DayOfWeek) = look
        End Sub

        Friend Function Find(ByVal d As System.DayOfWeek) As DayOfWeekLook
            Dim result As DayOfWeekLook = Nothing
            mLooks.TryGetValue(d, result)
            Return result
        End Function
    End Class

    ''' <summary>The look the calendar controls share: element appearances and per-day looks.</summary>
    Public Class UltraCalendarLook
        Inherits Component

        Private ReadOnly mApp As New Dictionary(Of String, Infragistics.Win.Appearance)
        Private ReadOnly mDayLooks As New Dictionary(Of Date, DayLook)
        Private ReadOnly mDaysOfYear As DaysOfYearLookCollection
        Private ReadOnly mDaysOfWeek As New DaysOfWeekLookCollection()

        Friend Event Changed()

        Public Sub New()
            mDaysOfYear = New DaysOfYearLookCollection(Me)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property ScrollBarLook As Object
        Public Property ViewStyle As ViewStyle

        Public ReadOnly Property DaysOfWeekLook As DaysOfWeekLookCollection
            Get
                Return mDaysOfWeek
            End Get
        End Property

        Public ReadOnly Property DaysOfYearLook As DaysOfYearLookCollection
            Get
                Return mDaysOfYear
            End Get
        End Property

        ''' <summary>The look of one date; made when asked for with createIfMissing.</summary>
        Public Function GetDayLook(ByVal d As Date, ByVal createIfMissing As Boolean) As DayLook
            Dim result As DayLook = Nothing
            If Not mDayLooks.TryGetValue(d.Date, result) AndAlso createIfMissing Then
                result = New DayLook(Me)
                mDayLooks.Add(d.Date, result)
            End If
            ' This raises Changed on every call in this stub, even when nothing was created and
            ' the result is Nothing; asking the library for a day look notifies nothing by itself.
            OnChanged()
            Return result
        End Function

        Public Property ActiveDayAppearance As Infragistics.Win.Appearance
            Get
                Return GetApp("ActiveDay")
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                SetApp("ActiveDay", value)
            End Set
        End Property

        Public Property AlternateMonthDayAppearance As Infragistics.Win.Appearance
            Get
                Return GetApp("AlternateMonthDay")
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                SetApp("AlternateMonthDay", value)
            End Set
        End Property

        Public Property AppointmentAppearance As Infragistics.Win.Appearance
            Get
                Return GetApp("Appointment")
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                SetApp("Appointment", value)
            End Set
        End Property

        Public Property DayAppearance As Infragistics.Win.Appearance
            Get
                Return GetApp("Day")
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                SetApp("Day", value)
            End Set
        End Property

        Public Property DayHeaderAppearance As Infragistics.Win.Appearance
            Get
                Return GetApp("DayHeader")
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                SetApp("DayHeader", value)
            End Set
        End Property

        Public Property DayOfWeekHeaderAppearance As Infragistics.Win.Appearance
            Get
                Return GetApp("DayOfWeekHeader")
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                SetApp("DayOfWeekHeader", value)
            End Set
        End Property

        Public Property MonthDayAppearance As Infragistics.Win.Appearance
            Get
                Return GetApp("MonthDay")
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                SetApp("MonthDay", value)
            End Set
        End Property

        Public Property MonthHeaderAppearance As Infragistics.Win.Appearance
            Get
                Return GetApp("MonthHeader")
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                SetApp("MonthHeader", value)
            End Set
        End Property

        Public Property SelectedDayAppearance As Infragistics.Win.Appearance
            Get
                Return GetApp("SelectedDay")
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                SetApp("SelectedDay", value)
            End Set
        End Property

        Public Property TodayAppearance As Infragistics.Win.Appearance
            Get
                Return GetApp("Today")
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                SetApp("Today", value)
            End Set
        End Property

        Public Property TodayHeaderAppearance As Infragistics.Win.Appearance
            Get
                Return GetApp("TodayHeader")
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                SetApp("TodayHeader", value)
            End Set
        End Property

        Public Property WeekAppearance As Infragistics.Win.Appearance
            Get
                Return GetApp("Week")
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                SetApp("Week", value)
            End Set
        End Property

        Private Function GetApp(ByVal name As String) As Infragistics.Win.Appearance
            ' Every appearance getter routes through here, so in this stub, reading any of the
            ' element appearances raises the look's Changed notice; App reads without it.
            OnChanged()
            Return App(name)
        End Function

        Private Sub SetApp(ByVal name As String, ByVal value As Infragistics.Win.Appearance)
            mApp(name) = If(value, New Infragistics.Win.Appearance())
            OnChanged()
        End Sub

        ''' <summary>An appearance by element name, for painting (no change notice).</summary>
        Friend Function App(ByVal name As String) As Infragistics.Win.Appearance
            Dim result As Infragistics.Win.Appearance = Nothing
            If Not mApp.TryGetValue(name, result) Then
                result = New Infragistics.Win.Appearance()
                mApp.Add(name, result)
            End If
            Return result
        End Function

        ''' <summary>The appearances that apply to a date, weakest first.</summary>
        Friend Function DayAppearances(ByVal d As Date) As List(Of Infragistics.Win.Appearance)
            Dim result As New List(Of Infragistics.Win.Appearance)
            result.Add(App("Day"))
            Dim dow As DayOfWeekLook = mDaysOfWeek.Find(d.DayOfWeek)
            If dow IsNot Nothing Then result.Add(dow.Appearance)
            Dim yearLook As DayLook = mDaysOfYear.Find(d)
            If yearLook IsNot Nothing Then result.Add(yearLook.AppearanceData)
            Dim dayLook As DayLook = Nothing
            If mDayLooks.TryGetValue(d.Date, dayLook) Then result.Add(dayLook.AppearanceData)
            Return result
        End Function

        Friend Sub OnChanged()
            RaiseEvent Changed()
        End Sub
    End Class

    Public Class BeforeMonthScrollEventArgs
        Inherits CancelEventArgs

        Private ReadOnly mNewFirstMonth As Month

        Public Sub New(ByVal newFirstMonth As Month)
            mNewFirstMonth = newFirstMonth
        End Sub

        Public ReadOnly Property NewFirstMonth As Month
            Get
                Return mNewFirstMonth
            End Get
        End Property
    End Class

    Public Class BeforeAppointmentEditEventArgs
        Inherits CancelEventArgs

        Private ReadOnly mAppointment As Appointment

        Public Sub New(ByVal appointment As Appointment)
            mAppointment = appointment
        End Sub

        Public ReadOnly Property Appointment As Appointment
            Get
                Return mAppointment
            End Get
        End Property
    End Class

    Public Class BeforeTimeSlotSelectionChangedEventArgs
        Inherits CancelEventArgs

        Private ReadOnly mNewSelection As TimeSlotRange

        Public Sub New(ByVal newSelection As TimeSlotRange)
            mNewSelection = newSelection
        End Sub

        Public ReadOnly Property NewSelection As TimeSlotRange
            Get
                Return mNewSelection
            End Get
        End Property
    End Class

    ''' <summary>One time slot of the day view's visible day.</summary>
    Public Class TimeSlot
        Private ReadOnly mIndex As Integer
        Private ReadOnly mStart As Date
        Private ReadOnly mEnd As Date

        Friend Sub New(ByVal index As Integer, ByVal start As Date, ByVal [end] As Date)
            mIndex = index
            mStart = start
            mEnd = [end]
        End Sub

        Friend ReadOnly Property Index As Integer
            Get
                Return mIndex
            End Get
        End Property

        Public ReadOnly Property StartTime As Date
            Get
                Return mStart
            End Get
        End Property

        Public ReadOnly Property EndTime As Date
            Get
                Return mEnd
            End Get
        End Property
    End Class

    ''' <summary>A run of time slots; EndDateTime is the last second inside the run (09:29:59 for a slot to 09:30).</summary>
    Public Class TimeSlotRange
        Private ReadOnly mStart As Date
        Private ReadOnly mEnd As Date

        Friend Sub New(ByVal start As Date, ByVal [end] As Date)
            mStart = start
            mEnd = [end]
        End Sub

        Public ReadOnly Property StartDateTime As Date
            Get
                Return mStart
            End Get
        End Property

        Public ReadOnly Property EndDateTime As Date
            Get
                Return mEnd
            End Get
        End Property
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinSchedule.MonthViewMulti

    ''' <summary>Actions PerformAction takes; what each does is documented on UltraMonthViewMulti.PerformAction.</summary>
    Public Enum MonthViewMultiAction
        NextDay
        PreviousDay
        ActiveUp
        ActiveDown
        Back
        Forward
        NextMonth
        PreviousMonth
        LastMonth
        NextMonthMulti
        PreviousMonthMulti
        MonthUp
        ScrollToNextMonth
        ScrollToPreviousMonth
        SpinToNextMonth
        SpinToPreviousMonth
        PreviousYear
    End Enum

End Namespace
