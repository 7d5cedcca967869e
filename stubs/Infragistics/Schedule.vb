' Stand-in for Infragistics.Win.UltraWinSchedule: UltraCalendarInfo (appointments, bound to a table
' through DataBindingsForAppointments, active day, the dialog / add / remove events), the views
' UltraDayView, UltraWeekView, UltraMonthViewSingle and UltraMonthViewMulti (draw the days with their
' appointments; click activates a day or appointment, double-click asks for the appointment dialog,
' Delete asks to remove, dragging an appointment to another day moves it), UltraCalendarLook and
' UltraCalendarCombo (a date picker with date buttons).
Imports System.Drawing
Imports System.Globalization

Namespace Infragistics.Win.UltraWinSchedule

#Region "Enumerations"
    Public Enum SelectType
        [Default] = 0
        None = 1
        [Single] = 2
        Extended = 3
        SingleSameOwner = 4
        ExtendedSameOwner = 5
    End Enum

    Public Enum ViewStyle
        [Default] = 0
        Standard = 1
        Office2003 = 2
        Office2007 = 3
        Office2010 = 4
        Outlook2003 = 5
    End Enum

    Public Enum DayDisplayStyleEnum
        [Default] = 0
        Full = 1
        DropDown = 2
    End Enum

    Public Enum ShowEditorButtons
        [Default] = 0
        Always = 1
        Never = 2
        ForSelected = 3
    End Enum

    Public Enum TimeDisplayStyleEnum
        [Default] = 0
        Always = 1
        Never = 2
        StartTimeOnly = 3
    End Enum

    Public Enum WeekendDisplayStyleEnum
        [Default] = 0
        Compressed = 1
        FullDay = 2
    End Enum

    Public Enum TimeSlotInterval
        FiveMinutes = 5
        SixMinutes = 6
        TenMinutes = 10
        FifteenMinutes = 15
        ThirtyMinutes = 30
        SixtyMinutes = 60
    End Enum
#End Region

#Region "Appointments"
    ''' <summary>One appointment: a period with a subject, shown on the days it covers.</summary>
    Public Class Appointment
        Friend Info As UltraCalendarInfo
        Friend Row As DataRow
        Private mStart As DateTime
        Private mEnd As DateTime
        Private mSubject As String = ""
        Private mDescription As String = ""
        Private mAllDay As Boolean

        Public Sub New(ByVal startDateTime As DateTime, ByVal endDateTime As DateTime)
            mStart = startDateTime
            mEnd = If(endDateTime < startDateTime, startDateTime, endDateTime)
        End Sub

        Public Property StartDateTime As DateTime
            Get
                Return mStart
            End Get
            Set(ByVal value As DateTime)
                mStart = value
                If mEnd < mStart Then mEnd = mStart
                WriteBack()
            End Set
        End Property

        Public Property EndDateTime As DateTime
            Get
                Return mEnd
            End Get
            Set(ByVal value As DateTime)
                mEnd = If(value < mStart, mStart, value)
                WriteBack()
            End Set
        End Property

        Public Property Subject As String
            Get
                Return mSubject
            End Get
            Set(ByVal value As String)
                mSubject = If(value, "")
                WriteBack()
            End Set
        End Property

        Public Property Description As String
            Get
                Return mDescription
            End Get
            Set(ByVal value As String)
                mDescription = If(value, "")
                WriteBack()
            End Set
        End Property

        Public Property AllDayEvent As Boolean
            Get
                Return mAllDay
            End Get
            Set(ByVal value As Boolean)
                mAllDay = value
                WriteBack()
            End Set
        End Property

        ''' <summary>The key of the bound row (the DataKeyMember column), or a key given in code.</summary>
        Public Property DataKey As Object
        Public Property Tag As Object
        Public Property Location As String = ""
        Public Property Appearance As New Appearance()
        Public Property BarColor As Color = Color.Empty
        Public Property Selected As Boolean
        Public Property Locked As Boolean

        ''' <summary>The bound row this appointment was made from (Nothing when added in code).</summary>
        Public ReadOnly Property BindingListObject As Object
            Get
                Return Row
            End Get
        End Property

        ''' <summary>Whether the appointment covers any part of a day.</summary>
        Public Function IsOnDay(ByVal day As Date) As Boolean
            Dim d0 As Date = day.Date
            Dim d1 As Date = d0.AddDays(1)
            If mEnd = mStart Then Return mStart >= d0 AndAlso mStart < d1
            If mAllDay Then Return mStart.Date <= d0 AndAlso mEnd.Date >= d0
            Return mStart < d1 AndAlso mEnd > d0
        End Function

        ''' <summary>Moves the appointment, keeping its length.</summary>
        Public Sub MoveTo(ByVal newStart As DateTime)
            Dim length As TimeSpan = mEnd - mStart
            mStart = newStart
            mEnd = newStart + length
            WriteBack()
        End Sub

        ''' <summary>Copies the values into the bound row (through the binding's members).</summary>
        Private Sub WriteBack()
            If Info IsNot Nothing Then
                Info.WriteBack(Me)
                Info.RaiseChanged()
            End If
        End Sub

        Friend Sub LoadSilently(ByVal s As DateTime, ByVal e As DateTime, ByVal subject As String, ByVal description As String, ByVal allDay As Boolean)
            mStart = s
            mEnd = If(e < s, s, e)
            mSubject = If(subject, "")
            mDescription = If(description, "")
            mAllDay = allDay
        End Sub

        Public Overrides Function ToString() As String
            Return mSubject
        End Function
    End Class

    Public Class AppointmentsCollection
        Implements IEnumerable
        Private ReadOnly mInfo As UltraCalendarInfo
        Private ReadOnly mList As New List(Of Appointment)

        Friend Sub New(ByVal info As UltraCalendarInfo)
            mInfo = info
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Appointment
            Get
                Return mList(index)
            End Get
        End Property

        ''' <summary>Adds an appointment unless BeforeAppointmentAdded cancels it.</summary>
        Public Function Add(ByVal startDateTime As DateTime, ByVal endDateTime As DateTime, ByVal subject As String) As Appointment
            Dim a As New Appointment(startDateTime, endDateTime)
            a.LoadSilently(a.StartDateTime, a.EndDateTime, subject, "", False)
            If Add(a) < 0 Then Return Nothing
            Return a
        End Function

        Public Function Add(ByVal appointment As Appointment) As Integer
            If mInfo IsNot Nothing AndAlso Not mInfo.FireBeforeAppointmentAdded(appointment) Then Return -1
            appointment.Info = mInfo
            mList.Add(appointment)
            If mInfo IsNot Nothing Then mInfo.RaiseChanged()
            Return mList.Count - 1
        End Function

        ''' <summary>Removes an appointment unless BeforeAppointmentRemoved cancels it; a bound one
        ''' also loses its row.</summary>
        Public Function Remove(ByVal appointment As Appointment) As Boolean
            If appointment Is Nothing OrElse Not mList.Contains(appointment) Then Return False
            If mInfo IsNot Nothing AndAlso Not mInfo.FireBeforeAppointmentRemoved(appointment) Then Return False
            mList.Remove(appointment)
            If appointment.Row IsNot Nothing AndAlso appointment.Row.RowState <> DataRowState.Deleted AndAlso appointment.Row.RowState <> DataRowState.Detached Then appointment.Row.Delete()
            If mInfo IsNot Nothing Then mInfo.RaiseChanged()
            Return True
        End Function

        Public Sub Clear()
            mList.Clear()
            If mInfo IsNot Nothing Then mInfo.RaiseChanged()
        End Sub

        Friend Sub ReplaceAll(ByVal items As IEnumerable(Of Appointment))
            mList.Clear()
            mList.AddRange(items)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.ToArray().GetEnumerator()
        End Function
    End Class

    ''' <summary>A read-only list of appointments (those of a day, the ones moved...).</summary>
    Public Class AppointmentsSubsetCollection
        Implements IEnumerable
        Private ReadOnly mList As List(Of Appointment)

        Friend Sub New(ByVal items As IEnumerable(Of Appointment))
            mList = items.ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Appointment
            Get
                Return mList(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    ''' <summary>One calendar day with the appointments on it.</summary>
    Public Class Day
        Private ReadOnly mInfo As UltraCalendarInfo
        Private ReadOnly mDate As Date

        Friend Sub New(ByVal info As UltraCalendarInfo, ByVal d As Date)
            mInfo = info
            mDate = d.Date
        End Sub

        Public ReadOnly Property [Date] As Date
            Get
                Return mDate
            End Get
        End Property

        Public ReadOnly Property Appointments As AppointmentsSubsetCollection
            Get
                Return New AppointmentsSubsetCollection(mInfo.AppointmentsOn(mDate))
            End Get
        End Property

        Public ReadOnly Property DayOfWeek As DayOfWeek
            Get
                Return mDate.DayOfWeek
            End Get
        End Property

        ''' <summary>
        ''' A new Day with a fresh Appearance is made on every call, and the views never read it, so
        ''' styling set in an InitializeDay handler is not drawn, unlike the library, where the
        ''' day's appearance is shown.
        ''' </summary>
        Public Property Appearance As New Appearance()

        Public Function Activate() As Boolean
            Return mInfo.ActivateDay(mDate) IsNot Nothing
        End Function

        Public Overrides Function ToString() As String
            Return mDate.ToShortDateString()
        End Function
    End Class

    ''' <summary>How the appointments map to the columns of a bound table.</summary>
    Public Class AppointmentsDataBinding
        Friend Owner As UltraCalendarInfo
        Private mDataSource As Object
        Private mDataMember As String = ""

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                If Owner IsNot Nothing Then Owner.Rebind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return mDataMember
            End Get
            Set(ByVal value As String)
                mDataMember = If(value, "")
                If Owner IsNot Nothing Then Owner.Rebind()
            End Set
        End Property

        Public Property BindingContextControl As Control
        Public Property DataKeyMember As String = ""
        Public Property StartDateTimeMember As String = ""
        Public Property EndDateTimeMember As String = ""
        Public Property SubjectMember As String = ""
        Public Property DescriptionMember As String = ""
        Public Property AllDayEventMember As String = ""
        Public Property LocationMember As String = ""
        Public Property OwnerKeyMember As String = ""
        ''' <summary>
        ''' Location, owner key and all-properties members are never read by loading or written by
        ''' write-back in this stub, while the library's binding maps them.
        ''' </summary>
        Public Property AllPropertiesMember As String = ""

        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            mDataSource = dataSource
            mDataMember = If(dataMember, "")
            If Owner IsNot Nothing Then Owner.Rebind()
        End Sub
    End Class

    ''' <summary>
    ''' Held but never read: this stub loads no owners from the bound data, while the library builds
    ''' its owners from it.
    ''' </summary>
    Public Class OwnersDataBinding
        Public Property BindingContextControl As Control
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property KeyMember As String = ""
        Public Property NameMember As String = ""
    End Class
#End Region

#Region "Event arguments"
    Public Class AppointmentEventArgs
        Inherits EventArgs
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

    Public Class CancelableAppointmentEventArgs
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

    Public Class DisplayAppointmentDialogEventArgs
        Inherits CancelableAppointmentEventArgs
        Private ReadOnly mExisting As Boolean
        Public Sub New(ByVal appointment As Appointment, ByVal isExisting As Boolean)
            MyBase.New(appointment)
            mExisting = isExisting
        End Sub
        Public ReadOnly Property IsExistingAppointment As Boolean
            Get
                Return mExisting
            End Get
        End Property
    End Class

    Public Class InitializeDayEventArgs
        Inherits EventArgs
        Private ReadOnly mDay As Day
        Public Sub New(ByVal day As Day)
            mDay = day
        End Sub
        Public ReadOnly Property Day As Day
            Get
                Return mDay
            End Get
        End Property
    End Class

    Public Class AfterActiveDayChangedEventArgs
        Inherits EventArgs
        Private ReadOnly mDay As Day
        Public Sub New(ByVal day As Day)
            mDay = day
        End Sub
        Public ReadOnly Property Day As Day
            Get
                Return mDay
            End Get
        End Property
    End Class

    Public Class AfterAppointmentsMovedEventArgs
        Inherits EventArgs
        Private ReadOnly mAppointments As AppointmentsSubsetCollection
        Public Sub New(ByVal appointments As AppointmentsSubsetCollection)
            mAppointments = appointments
        End Sub
        Public ReadOnly Property Appointments As AppointmentsSubsetCollection
            Get
                Return mAppointments
            End Get
        End Property
    End Class

    Public Class AppointmentsDraggingEventArgs
        Inherits CancelEventArgs
        Private ReadOnly mAppointments As AppointmentsSubsetCollection
        Public Sub New(ByVal appointments As AppointmentsSubsetCollection, ByVal newDate As Date)
            mAppointments = appointments
            Me.NewDate = newDate
        End Sub
        Public ReadOnly Property Appointments As AppointmentsSubsetCollection
            Get
                Return mAppointments
            End Get
        End Property
        Public Property NewDate As Date
    End Class

    Public Class AppointmentResizingEventArgs
        Inherits CancelableAppointmentEventArgs
        Public Sub New(ByVal appointment As Appointment, ByVal newStart As DateTime, ByVal newEnd As DateTime)
            MyBase.New(appointment)
            NewStartDateTime = newStart
            NewEndDateTime = newEnd
        End Sub
        Public Property NewStartDateTime As DateTime
        Public Property NewEndDateTime As DateTime
    End Class

    Public Class AppointmentResizedEventArgs
        Inherits AppointmentEventArgs
        Public Sub New(ByVal appointment As Appointment)
            MyBase.New(appointment)
        End Sub
    End Class
#End Region

    ''' <summary>The data of the calendar views: appointments, active day, allowed range.</summary>
    Public Class UltraCalendarInfo
        Inherits Component

        Private ReadOnly mAppointments As AppointmentsCollection
        Private ReadOnly mBinding As New AppointmentsDataBinding()
        Private ReadOnly mOwners As New OwnersDataBinding()
        Private mActiveDay As Date = Date.Today
        Private mMinDate As Date = New Date(1900, 1, 1)
        Private mMaxDate As Date = New Date(2100, 12, 31)
        Private mBoundTable As DataTable
        Private mLoading As Boolean

        Public Event BeforeAppointmentAdded(ByVal sender As Object, ByVal e As CancelableAppointmentEventArgs)
        Public Event AfterAppointmentAdded(ByVal sender As Object, ByVal e As AppointmentEventArgs)
        Public Event BeforeAppointmentRemoved(ByVal sender As Object, ByVal e As CancelableAppointmentEventArgs)
        Public Event AfterAppointmentRemoved(ByVal sender As Object, ByVal e As EventArgs)
        Public Event BeforeDisplayAppointmentDialog(ByVal sender As Object, ByVal e As DisplayAppointmentDialogEventArgs)
        Public Event AfterInvokeAppointmentAction(ByVal sender As Object, ByVal e As AppointmentEventArgs)
        Public Event InitializeDay(ByVal sender As Object, ByVal e As InitializeDayEventArgs)
        Public Event AfterActiveDayChanged(ByVal sender As Object, ByVal e As AfterActiveDayChangedEventArgs)
        ''' <summary>Raised when anything shown changed (the views repaint).</summary>
        Friend Event Changed As EventHandler

        Public Sub New()
            mAppointments = New AppointmentsCollection(Me)
            mBinding.Owner = Me
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Appointments As AppointmentsCollection
            Get
                Return mAppointments
            End Get
        End Property

        Public ReadOnly Property DataBindingsForAppointments As AppointmentsDataBinding
            Get
                Return mBinding
            End Get
        End Property

        Public ReadOnly Property DataBindingsForOwners As OwnersDataBinding
            Get
                Return mOwners
            End Get
        End Property

        ''' <summary>
        ''' These are stored only; the views here select a single appointment and show all-day
        ''' events whatever they are set to.
        ''' </summary>
        Public Property SelectTypeActivity As SelectType
        Public Property SelectTypeDay As SelectType
        Public Property AllowAllDayEvents As Boolean = True

        Public Property MinDate As Date
            Get
                Return mMinDate
            End Get
            Set(ByVal value As Date)
                mMinDate = value.Date
                If mActiveDay < mMinDate Then ActivateDay(mMinDate)
                RaiseChanged()
            End Set
        End Property

        Public Property MaxDate As Date
            Get
                Return mMaxDate
            End Get
            Set(ByVal value As Date)
                mMaxDate = value.Date
                If mActiveDay > mMaxDate Then ActivateDay(mMaxDate)
                RaiseChanged()
            End Set
        End Property

        Public ReadOnly Property ActiveDay As Day
            Get
                Return New Day(Me, mActiveDay)
            End Get
        End Property

        ''' <summary>The day with its appointments; InitializeDay lets the handlers style them.</summary>
        Public Function GetDay(ByVal d As Date, ByVal create As Boolean) As Day
            Return New Day(Me, d)
        End Function

        Public Function GetDay(ByVal d As Date) As Day
            Return New Day(Me, d)
        End Function

        ''' <summary>Makes a day (within MinDate..MaxDate) the active one and raises AfterActiveDayChanged.</summary>
        Public Function ActivateDay(ByVal d As Date) As Day
            Dim nd As Date = d.Date
            If nd < mMinDate Then nd = mMinDate
            If nd > mMaxDate Then nd = mMaxDate
            Dim changed As Boolean = (nd <> mActiveDay)
            mActiveDay = nd
            If changed Then RaiseEvent AfterActiveDayChanged(Me, New AfterActiveDayChangedEventArgs(New Day(Me, nd)))
            RaiseChanged()
            Return New Day(Me, nd)
        End Function

        Friend Function AppointmentsOn(ByVal d As Date) As List(Of Appointment)
            Dim l As New List(Of Appointment)
            For Each a As Appointment In mAppointments
                If a.IsOnDay(d) Then l.Add(a)
            Next
            Return l.OrderBy(Function(a) Not a.AllDayEvent).ThenBy(Function(a) a.StartDateTime).ToList()
        End Function

        ''' <summary>Raises InitializeDay for a day about to be shown.</summary>
        Friend Sub FireInitializeDay(ByVal d As Date)
            RaiseEvent InitializeDay(Me, New InitializeDayEventArgs(New Day(Me, d)))
        End Sub

        ''' <summary>Asks for the appointment dialog (BeforeDisplayAppointmentDialog); unless a
        ''' handler cancels, a simple editor for subject, description, start and end is shown.</summary>
        Public Sub DisplayAppointmentDialog(ByVal appointment As Appointment)
            Dim isExisting As Boolean = appointment IsNot Nothing AndAlso mAppointments.Cast(Of Appointment)().Contains(appointment)
            Dim a As Appointment = appointment
            If a Is Nothing Then
                Dim s As DateTime = mActiveDay.AddHours(Math.Max(Now.Hour, 8))
                a = New Appointment(s, s.AddHours(1))
            End If
            Dim e As New DisplayAppointmentDialogEventArgs(a, isExisting)
            RaiseEvent BeforeDisplayAppointmentDialog(Me, e)
            If e.Cancel Then Return
            If AppointmentDialog.Edit(a) Then
                If Not isExisting Then mAppointments.Add(a)
                RaiseEvent AfterInvokeAppointmentAction(Me, New AppointmentEventArgs(a))
                RaiseChanged()
            End If
        End Sub

        Friend Function FireBeforeAppointmentAdded(ByVal a As Appointment) As Boolean
            If mLoading Then Return True
            Dim e As New CancelableAppointmentEventArgs(a)
            RaiseEvent BeforeAppointmentAdded(Me, e)
            If Not e.Cancel Then
                If mBoundTable IsNot Nothing AndAlso a.Row Is Nothing Then AddRowFor(a)
                RaiseEvent AfterAppointmentAdded(Me, New AppointmentEventArgs(a))
            End If
            Return Not e.Cancel
        End Function

        Friend Function FireBeforeAppointmentRemoved(ByVal a As Appointment) As Boolean
            Dim e As New CancelableAppointmentEventArgs(a)
            RaiseEvent BeforeAppointmentRemoved(Me, e)
            If Not e.Cancel Then RaiseEvent AfterAppointmentRemoved(Me, EventArgs.Empty)
            Return Not e.Cancel
        End Function

        Friend Sub RaiseChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

#Region "Binding"
        Private Function ResolveTable() As DataTable
            Dim src As Object = mBinding.DataSource
            If TypeOf src Is DataSet Then
                Dim ds As DataSet = DirectCast(src, DataSet)
                If mBinding.DataMember <> "" AndAlso ds.Tables.Contains(mBinding.DataMember) Then Return ds.Tables(mBinding.DataMember)
                If ds.Tables.Count > 0 Then Return ds.Tables(0)
                Return Nothing
            End If
            If TypeOf src Is DataView Then Return DirectCast(src, DataView).Table
            Return TryCast(src, DataTable)
        End Function

        ''' <summary>Builds the appointments from the rows of the bound table and follows its changes.</summary>
        Friend Sub Rebind()
            If mBoundTable IsNot Nothing Then
                RemoveHandler mBoundTable.RowChanged, AddressOf Table_Changed
                RemoveHandler mBoundTable.RowDeleted, AddressOf Table_Changed
                RemoveHandler mBoundTable.TableCleared, AddressOf Table_Cleared
            End If
            mBoundTable = ResolveTable()
            LoadFromTable()
            If mBoundTable IsNot Nothing Then
                AddHandler mBoundTable.RowChanged, AddressOf Table_Changed
                AddHandler mBoundTable.RowDeleted, AddressOf Table_Changed
                AddHandler mBoundTable.TableCleared, AddressOf Table_Cleared
            End If
        End Sub

        Private Sub Table_Changed(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
            If Not mLoading Then LoadFromTable()
        End Sub

        Private Sub Table_Cleared(ByVal sender As Object, ByVal e As DataTableClearEventArgs)
            If Not mLoading Then LoadFromTable()
        End Sub

        Private Shared Function ColumnValue(ByVal r As DataRow, ByVal member As String) As Object
            If String.IsNullOrEmpty(member) OrElse Not r.Table.Columns.Contains(member) Then Return Nothing
            Dim v As Object = r(member)
            If IsDBNull(v) Then Return Nothing
            Return v
        End Function

        Private Sub LoadFromTable()
            If mBoundTable Is Nothing Then
                mAppointments.ReplaceAll(New Appointment() {})
                RaiseChanged()
                Return
            End If
            mLoading = True
            Try
                Dim list As New List(Of Appointment)
                For Each r As DataRow In mBoundTable.Rows
                    If r.RowState = DataRowState.Deleted OrElse r.RowState = DataRowState.Detached Then Continue For
                    Dim s As Object = ColumnValue(r, mBinding.StartDateTimeMember)
                    If s Is Nothing Then Continue For
                    Dim st As DateTime = Convert.ToDateTime(s)
                    Dim en As Object = ColumnValue(r, mBinding.EndDateTimeMember)
                    Dim et As DateTime = If(en Is Nothing, st, Convert.ToDateTime(en))
                    Dim allDayV As Object = ColumnValue(r, mBinding.AllDayEventMember)
                    Dim allDay As Boolean = allDayV IsNot Nothing AndAlso Convert.ToBoolean(allDayV)
                    Dim a As New Appointment(st, et)
                    a.LoadSilently(st, et, Convert.ToString(ColumnValue(r, mBinding.SubjectMember)), Convert.ToString(ColumnValue(r, mBinding.DescriptionMember)), allDay)
                    a.DataKey = ColumnValue(r, mBinding.DataKeyMember)
                    a.Row = r
                    a.Info = Me
                    list.Add(a)
                Next
                mAppointments.ReplaceAll(list)
            Finally
                mLoading = False
            End Try
            RaiseChanged()
        End Sub

        ''' <summary>Copies an appointment's values into its bound row.</summary>
        Friend Sub WriteBack(ByVal a As Appointment)
            If a.Row Is Nothing OrElse mLoading Then Return
            If a.Row.RowState = DataRowState.Deleted OrElse a.Row.RowState = DataRowState.Detached Then Return
            mLoading = True
            Try
                SetColumn(a.Row, mBinding.StartDateTimeMember, a.StartDateTime)
                SetColumn(a.Row, mBinding.EndDateTimeMember, a.EndDateTime)
                SetColumn(a.Row, mBinding.SubjectMember, a.Subject)
                SetColumn(a.Row, mBinding.DescriptionMember, a.Description)
                SetColumn(a.Row, mBinding.AllDayEventMember, a.AllDayEvent)
            Finally
                mLoading = False
            End Try
        End Sub

        Private Shared Sub SetColumn(ByVal r As DataRow, ByVal member As String, ByVal value As Object)
            If String.IsNullOrEmpty(member) OrElse Not r.Table.Columns.Contains(member) Then Return
            Dim c As DataColumn = r.Table.Columns(member)
            Dim v As Object = value
            If c.DataType IsNot value.GetType() Then
                If c.DataType Is GetType(String) Then
                    v = Convert.ToString(value)
                ElseIf TypeOf value Is Boolean AndAlso c.DataType IsNot GetType(Boolean) Then
                    v = Convert.ChangeType(If(CBool(value), 1, 0), c.DataType)
                Else
                    v = Convert.ChangeType(value, c.DataType)
                End If
            End If
            Dim ro As Boolean = c.ReadOnly
            If ro Then c.ReadOnly = False
            Try
                If Not Object.Equals(r(member), v) Then r(member) = v
            Finally
                If ro Then c.ReadOnly = True
            End Try
        End Sub

        Private Sub AddRowFor(ByVal a As Appointment)
            Dim r As DataRow = mBoundTable.NewRow()
            mLoading = True
            Try
                SetColumn(r, mBinding.StartDateTimeMember, a.StartDateTime)
                SetColumn(r, mBinding.EndDateTimeMember, a.EndDateTime)
                SetColumn(r, mBinding.SubjectMember, a.Subject)
                SetColumn(r, mBinding.DescriptionMember, a.Description)
                SetColumn(r, mBinding.AllDayEventMember, a.AllDayEvent)
                If a.DataKey IsNot Nothing Then SetColumn(r, mBinding.DataKeyMember, a.DataKey)
                mBoundTable.Rows.Add(r)
                a.Row = r
            Finally
                mLoading = False
            End Try
        End Sub
#End Region
    End Class

    ''' <summary>A small editor for an appointment's subject, description and period.</summary>
    Friend NotInheritable Class AppointmentDialog
        Private Sub New()
        End Sub

        Friend Shared Function Edit(ByVal a As Appointment) As Boolean
            Using f As New Form()
                f.Text = "Appointment"
                f.FormBorderStyle = FormBorderStyle.FixedDialog
                f.StartPosition = FormStartPosition.CenterParent
                f.ClientSize = New Size(360, 200)
                f.MinimizeBox = False
                f.MaximizeBox = False
                Dim subject As New TextBox() With {.Left = 100, .Top = 10, .Width = 250, .Text = a.Subject}
                Dim desc As New TextBox() With {.Left = 100, .Top = 40, .Width = 250, .Height = 50, .Multiline = True, .Text = a.Description}
                Dim st As New DateTimePicker() With {.Left = 100, .Top = 100, .Width = 250, .Format = DateTimePickerFormat.Custom, .CustomFormat = "d.M.yyyy HH:mm", .Value = a.StartDateTime}
                Dim en As New DateTimePicker() With {.Left = 100, .Top = 130, .Width = 250, .Format = DateTimePickerFormat.Custom, .CustomFormat = "d.M.yyyy HH:mm", .Value = a.EndDateTime}
                Dim ok As New Button() With {.Text = "OK", .Left = 190, .Top = 165, .DialogResult = DialogResult.OK}
                Dim cancel As New Button() With {.Text = "Cancel", .Left = 275, .Top = 165, .DialogResult = DialogResult.Cancel}
                f.Controls.AddRange(New Control() {New Label() With {.Text = "Subject", .Left = 10, .Top = 13}, subject,
                                                   New Label() With {.Text = "Description", .Left = 10, .Top = 43}, desc,
                                                   New Label() With {.Text = "Start", .Left = 10, .Top = 103}, st,
                                                   New Label() With {.Text = "End", .Left = 10, .Top = 133}, en, ok, cancel})
                f.AcceptButton = ok
                f.CancelButton = cancel
                If f.ShowDialog() <> DialogResult.OK Then Return False
                a.Subject = subject.Text
                a.Description = desc.Text
                a.StartDateTime = st.Value
                a.EndDateTime = If(en.Value < st.Value, st.Value, en.Value)
                Return True
            End Using
        End Function
    End Class

    ''' <summary>Shared look of the views (appointment colours, style).</summary>
    Public Class UltraCalendarLook
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property AppointmentAppearance As New Appearance()
        Public Property DayAppearance As New Appearance()
        Public Property ActiveDayAppearance As New Appearance()
        Public Property TodayAppearance As New Appearance()
        ''' <summary>
        ''' The views read only AppointmentAppearance.BackColor; the other appearances and ViewStyle
        ''' have no effect here, unlike the library's look.
        ''' </summary>
        Public Property ViewStyle As ViewStyle
    End Class

    ''' <summary>
    ''' The common part of the views: the days shown, drawn as cells with their appointments. A click
    ''' activates the day (and selects an appointment), a double-click asks for the appointment
    ''' dialog, Delete asks to remove the selected appointment, and dragging an appointment to another
    ''' day moves it (keeping its time of day).
    ''' </summary>
    Public MustInherit Class ScheduleViewBase
        Inherits Control
        Implements ISupportInitialize

        Private WithEvents mInfo As UltraCalendarInfo
        Private mLook As UltraCalendarLook
        Private mSelected As Appointment
        Private mDragging As Appointment
        Private mDragStart As Point
        Private mDragActive As Boolean
        Private mFirstDay As Date = Date.Today

        Protected Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
        End Sub

        Public Property CalendarInfo As UltraCalendarInfo
            Get
                Return mInfo
            End Get
            Set(ByVal value As UltraCalendarInfo)
                If mInfo IsNot Nothing Then RemoveHandler mInfo.Changed, AddressOf Info_Changed
                mInfo = value
                If mInfo IsNot Nothing Then AddHandler mInfo.Changed, AddressOf Info_Changed
                Invalidate()
            End Set
        End Property

        Public Property CalendarLook As UltraCalendarLook
            Get
                Return mLook
            End Get
            Set(ByVal value As UltraCalendarLook)
                mLook = value
                Invalidate()
            End Set
        End Property

        Public Property BorderStyle As UIElementBorderStyle
        ''' <summary>
        ''' BorderStyle and ShowClickToAddIndicator are stored only; the stub draws no border style
        ''' and no click-to-add indicator.
        ''' </summary>
        Public Property ShowClickToAddIndicator As DefaultableBoolean
        Public Property Appearance As New Appearance()

        Public ReadOnly Property SelectedAppointment As Appointment
            Get
                Return mSelected
            End Get
        End Property

        Private Sub Info_Changed(ByVal sender As Object, ByVal e As EventArgs)
            Dim d As Date = mInfo.ActiveDay.Date
            Dim days As List(Of Date) = VisibleDays()
            If days.Count > 0 AndAlso (d < days(0) OrElse d > days(days.Count - 1)) Then mFirstDay = d
            Invalidate()
        End Sub

        ''' <summary>The first day the view shows for an active day.</summary>
        Protected MustOverride Function FirstDayFor(ByVal active As Date) As Date
        Protected MustOverride ReadOnly Property DayCount As Integer
        Protected MustOverride ReadOnly Property Columns As Integer

        Protected Function VisibleDays() As List(Of Date)
            Dim active As Date = If(mInfo IsNot Nothing, mInfo.ActiveDay.Date, Date.Today)
            Dim first As Date = FirstDayFor(active)
            Dim l As New List(Of Date)
            For i As Integer = 0 To DayCount - 1
                l.Add(first.AddDays(i))
            Next
            Return l
        End Function

        Private Function DayRect(ByVal index As Integer) As Rectangle
            Dim cols As Integer = Columns
            Dim rows As Integer = CInt(Math.Ceiling(DayCount / cols))
            Dim w As Integer = Math.Max(ClientSize.Width \ cols, 1)
            Dim h As Integer = Math.Max(ClientSize.Height \ rows, 1)
            Return New Rectangle((index Mod cols) * w, (index \ cols) * h, w - 1, h - 1)
        End Function

        Private Function LineHeight() As Integer
            Return Font.Height + 4
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim days As List(Of Date) = VisibleDays()
            Dim apptColor As Color = Color.LightSteelBlue
            If mLook IsNot Nothing AndAlso Not mLook.AppointmentAppearance.BackColor.IsEmpty Then apptColor = mLook.AppointmentAppearance.BackColor
            For i As Integer = 0 To days.Count - 1
                Dim d As Date = days(i)
                Dim r As Rectangle = DayRect(i)
                If mInfo IsNot Nothing Then mInfo.FireInitializeDay(d)
                Dim isActive As Boolean = mInfo IsNot Nothing AndAlso d = mInfo.ActiveDay.Date
                Dim outOfRange As Boolean = mInfo IsNot Nothing AndAlso (d < mInfo.MinDate OrElse d > mInfo.MaxDate)
                Using b As New SolidBrush(If(isActive, Color.FromArgb(255, 244, 204), If(outOfRange, SystemColors.Control, BackColor)))
                    e.Graphics.FillRectangle(b, r)
                End Using
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
                Dim header As String = d.ToString("ddd d.M.", CultureInfo.CurrentCulture)
                TextRenderer.DrawText(e.Graphics, header, Font, New Rectangle(r.Left + 2, r.Top + 1, r.Width - 4, LineHeight()), If(d = Date.Today, Color.DarkRed, ForeColor), TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                If mInfo Is Nothing Then Continue For
                Dim y As Integer = r.Top + LineHeight() + 1
                For Each a As Appointment In mInfo.AppointmentsOn(d)
                    If y + LineHeight() > r.Bottom Then Exit For
                    Dim ar As New Rectangle(r.Left + 3, y, r.Width - 6, LineHeight() - 2)
                    Dim fill As Color = If(Not a.Appearance.BackColor.IsEmpty, a.Appearance.BackColor, apptColor)
                    Using b As New SolidBrush(fill)
                        e.Graphics.FillRectangle(b, ar)
                    End Using
                    Dim bar As Color = If(a.BarColor.IsEmpty, Color.RoyalBlue, a.BarColor)
                    Using b As New SolidBrush(bar)
                        e.Graphics.FillRectangle(b, ar.Left, ar.Top, 4, ar.Height)
                    End Using
                    If a Is mSelected Then e.Graphics.DrawRectangle(Pens.Black, ar)
                    Dim txt As String = If(a.AllDayEvent, "", a.StartDateTime.ToString("HH:mm") & " ") & a.Subject
                    Dim x As Integer = ar.Left + 6
                    Dim img As Image = TryCast(a.Appearance.Image, Image)
                    If img IsNot Nothing Then
                        e.Graphics.DrawImage(img, New Rectangle(x, ar.Top + 1, ar.Height - 2, ar.Height - 2))
                        x += ar.Height
                    End If
                    TextRenderer.DrawText(e.Graphics, txt, Font, New Rectangle(x, ar.Top, ar.Right - x, ar.Height), Color.Black, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                    y += LineHeight()
                Next
            Next
        End Sub

        ''' <summary>The day and appointment under a point.</summary>
        Private Function HitTest(ByVal pt As Point, ByRef day As Date) As Appointment
            Dim days As List(Of Date) = VisibleDays()
            For i As Integer = 0 To days.Count - 1
                Dim r As Rectangle = DayRect(i)
                If Not r.Contains(pt) Then Continue For
                day = days(i)
                If mInfo Is Nothing Then Return Nothing
                Dim y As Integer = r.Top + LineHeight() + 1
                For Each a As Appointment In mInfo.AppointmentsOn(days(i))
                    If y + LineHeight() > r.Bottom Then Exit For
                    If pt.Y >= y AndAlso pt.Y < y + LineHeight() Then Return a
                    y += LineHeight()
                Next
                Return Nothing
            Next
            day = Date.MinValue
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            Dim d As Date
            Dim a As Appointment = HitTest(e.Location, d)
            If d <> Date.MinValue AndAlso mInfo IsNot Nothing Then mInfo.ActivateDay(d)
            mSelected = a
            mDragging = If(e.Button = MouseButtons.Left, a, Nothing)
            mDragStart = e.Location
            mDragActive = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If mDragging IsNot Nothing AndAlso (Math.Abs(e.X - mDragStart.X) > 4 OrElse Math.Abs(e.Y - mDragStart.Y) > 4) Then
                mDragActive = True
                Cursor = Cursors.SizeAll
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Cursor = Cursors.Default
            If mDragActive AndAlso mDragging IsNot Nothing Then
                Dim d As Date
                HitTest(e.Location, d)
                ' Only a drop on a different day moves the appointment, keeping its time of day;
                ' the library's views can also move it to another time, and can drag several
                ' selected appointments at once.
                If d <> Date.MinValue AndAlso d <> mDragging.StartDateTime.Date AndAlso Not mDragging.Locked Then
                    Dim moved As New AppointmentsSubsetCollection(New Appointment() {mDragging})
                    Dim de As New AppointmentsDraggingEventArgs(moved, d)
                    ' As at the end of a drag: the appointments already stand at their new time when
                    ' the event fires, and a cancel puts them back.
                    Dim oldStart As DateTime = mDragging.StartDateTime
                    mDragging.MoveTo(d + oldStart.TimeOfDay)
                    OnAppointmentsDragging(de)
                    If de.Cancel Then
                        mDragging.MoveTo(oldStart)
                    Else
                        OnAppointmentsMoved(moved)
                    End If
                End If
            End If
            mDragging = Nothing
            mDragActive = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            If mInfo Is Nothing Then Return
            Dim d As Date
            Dim a As Appointment = HitTest(e.Location, d)
            If d = Date.MinValue Then Return
            mInfo.ActivateDay(d)
            mInfo.DisplayAppointmentDialog(a)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If mInfo Is Nothing Then Return
            Select Case e.KeyCode
                Case Keys.Delete
                    If mSelected IsNot Nothing Then
                        If mInfo.Appointments.Remove(mSelected) Then mSelected = Nothing
                        Invalidate()
                    End If
                Case Keys.Enter
                    mInfo.DisplayAppointmentDialog(mSelected)
                Case Keys.Left
                    mInfo.ActivateDay(mInfo.ActiveDay.Date.AddDays(-1))
                Case Keys.Right
                    mInfo.ActivateDay(mInfo.ActiveDay.Date.AddDays(1))
                Case Keys.Up
                    mInfo.ActivateDay(mInfo.ActiveDay.Date.AddDays(-Columns))
                Case Keys.Down
                    mInfo.ActivateDay(mInfo.ActiveDay.Date.AddDays(Columns))
            End Select
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Left, Keys.Right, Keys.Up, Keys.Down
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ''' <summary>The view's dragging event (cancelable).</summary>
        Protected Overridable Sub OnAppointmentsDragging(ByVal e As AppointmentsDraggingEventArgs)
        End Sub

        ''' <summary>The view's event after appointments moved.</summary>
        Protected Overridable Sub OnAppointmentsMoved(ByVal moved As AppointmentsSubsetCollection)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

    ''' <summary>One day (or a few) with their appointments.</summary>
    Public Class UltraDayView
        Inherits ScheduleViewBase

        Public Event AfterAppointmentResized(ByVal sender As Object, ByVal e As AppointmentEventArgs)
        Public Event AfterAppointmentsMoved(ByVal sender As Object, ByVal e As AfterAppointmentsMovedEventArgs)
        Public Event AppointmentsDragging(ByVal sender As Object, ByVal e As AppointmentsDraggingEventArgs)

        ''' <summary>
        ''' Stored only: this view draws the active day as one cell listing its appointments, with
        ''' no time slots as in the library's day view, and AfterAppointmentResized is never raised
        ''' because no resizing is offered.
        ''' </summary>
        Public Property TimeSlotInterval As TimeSlotInterval = TimeSlotInterval.ThirtyMinutes

        Protected Overrides Function FirstDayFor(ByVal active As Date) As Date
            Return active
        End Function

        Protected Overrides ReadOnly Property DayCount As Integer
            Get
                Return 1
            End Get
        End Property

        Protected Overrides ReadOnly Property Columns As Integer
            Get
                Return 1
            End Get
        End Property

        Protected Overrides Sub OnAppointmentsDragging(ByVal e As AppointmentsDraggingEventArgs)
            RaiseEvent AppointmentsDragging(Me, e)
        End Sub

        Protected Overrides Sub OnAppointmentsMoved(ByVal moved As AppointmentsSubsetCollection)
            RaiseEvent AfterAppointmentsMoved(Me, New AfterAppointmentsMovedEventArgs(moved))
        End Sub
    End Class

    ''' <summary>The week of the active day, Monday to Sunday.</summary>
    Public Class UltraWeekView
        Inherits ScheduleViewBase

        ''' <summary>
        ''' AppointmentResized and AppointmentResizing are declared but never raised, as this stub
        ''' offers no resizing.
        ''' </summary>
        Public Event AppointmentResized(ByVal sender As Object, ByVal e As AppointmentResizedEventArgs)
        Public Event AppointmentResizing(ByVal sender As Object, ByVal e As AppointmentResizingEventArgs)
        Public Event AppointmentsDragging(ByVal sender As Object, ByVal e As AppointmentsDraggingEventArgs)
        Public Event AfterAppointmentsMoved(ByVal sender As Object, ByVal e As AfterAppointmentsMovedEventArgs)

        ''' <summary>
        ''' The week always starts on Monday, whereas the library's week view follows the configured
        ''' first day of the week.
        ''' </summary>
        Protected Overrides Function FirstDayFor(ByVal active As Date) As Date
            Return active.AddDays(-((CInt(active.DayOfWeek) + 6) Mod 7))
        End Function

        Protected Overrides ReadOnly Property DayCount As Integer
            Get
                Return 7
            End Get
        End Property

        Protected Overrides ReadOnly Property Columns As Integer
            Get
                Return 2
            End Get
        End Property

        Protected Overrides Sub OnAppointmentsDragging(ByVal e As AppointmentsDraggingEventArgs)
            RaiseEvent AppointmentsDragging(Me, e)
        End Sub

        Protected Overrides Sub OnAppointmentsMoved(ByVal moved As AppointmentsSubsetCollection)
            RaiseEvent AfterAppointmentsMoved(Me, New AfterAppointmentsMovedEventArgs(moved))
        End Sub
    End Class

    ''' <summary>The month of the active day as weeks of seven days.</summary>
    Public Class UltraMonthViewSingle
        Inherits ScheduleViewBase

        Public Event AppointmentResized(ByVal sender As Object, ByVal e As AppointmentResizedEventArgs)
        Public Event AppointmentsDragging(ByVal sender As Object, ByVal e As AppointmentsDraggingEventArgs)
        Public Event AfterAppointmentsMoved(ByVal sender As Object, ByVal e As AfterAppointmentsMovedEventArgs)

        ''' <summary>
        ''' These display options are stored only, and AppointmentResized is never raised; the stub
        ''' always draws six full weeks from the Monday on or before the first of the month.
        ''' </summary>
        Public Property DayDisplayStyle As DayDisplayStyleEnum
        Public Property ShowEditorButtons As ShowEditorButtons
        Public Property TimeDisplayStyle As TimeDisplayStyleEnum
        Public Property WeekendDisplayStyle As WeekendDisplayStyleEnum

        Protected Overrides Function FirstDayFor(ByVal active As Date) As Date
            Dim first As New Date(active.Year, active.Month, 1)
            Return first.AddDays(-((CInt(first.DayOfWeek) + 6) Mod 7))
        End Function

        Protected Overrides ReadOnly Property DayCount As Integer
            Get
                Return 42
            End Get
        End Property

        Protected Overrides ReadOnly Property Columns As Integer
            Get
                Return 7
            End Get
        End Property

        Protected Overrides Sub OnAppointmentsDragging(ByVal e As AppointmentsDraggingEventArgs)
            RaiseEvent AppointmentsDragging(Me, e)
        End Sub

        Protected Overrides Sub OnAppointmentsMoved(ByVal moved As AppointmentsSubsetCollection)
            RaiseEvent AfterAppointmentsMoved(Me, New AfterAppointmentsMovedEventArgs(moved))
        End Sub
    End Class

    ''' <summary>Month calendars for picking the active day (MonthDimensions months).</summary>
    Public Class UltraMonthViewMulti
        Inherits ScheduleViewBase

        Public Property MonthDimensions As Size = New Size(1, 1)

        ''' <summary>
        ''' The days are drawn as one grid of 42 days per month asked for, running on from the first
        ''' Monday, with appointments in each cell, rather than as separate month calendars as in
        ''' the library's control.
        ''' </summary>
        Protected Overrides Function FirstDayFor(ByVal active As Date) As Date
            Dim first As New Date(active.Year, active.Month, 1)
            Return first.AddDays(-((CInt(first.DayOfWeek) + 6) Mod 7))
        End Function

        Protected Overrides ReadOnly Property DayCount As Integer
            Get
                Return 42 * Math.Max(MonthDimensions.Width * MonthDimensions.Height, 1)
            End Get
        End Property

        Protected Overrides ReadOnly Property Columns As Integer
            Get
                Return 7
            End Get
        End Property
    End Class

    ''' <summary>Prints the appointments of a calendar as a list by day.</summary>
    Public Class UltraSchedulePrintDocument
        Inherits Printing.PrintDocument

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property CalendarInfo As UltraCalendarInfo
        Public Property StartDate As Date = Date.Today
        Public Property EndDate As Date = Date.Today.AddDays(7)

        Private mNext As Integer

        ''' <summary>
        ''' Prints one plain text line per appointment, not the library's styled calendar layouts;
        ''' mNext carries the next line across pages and is reset once every line is printed.
        ''' </summary>
        Protected Overrides Sub OnPrintPage(ByVal e As Printing.PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim lines As New List(Of String)
            If CalendarInfo IsNot Nothing Then
                Dim d As Date = StartDate.Date
                While d <= EndDate.Date
                    For Each a As Appointment In CalendarInfo.AppointmentsOn(d)
                        lines.Add(d.ToShortDateString() & "  " & If(a.AllDayEvent, "", a.StartDateTime.ToShortTimeString() & "-" & a.EndDateTime.ToShortTimeString() & "  ") & a.Subject)
                    Next
                    d = d.AddDays(1)
                End While
            End If
            Using f As New Font("Arial", 10)
                Dim y As Single = e.MarginBounds.Top
                While mNext < lines.Count
                    If y + f.Height > e.MarginBounds.Bottom Then
                        e.HasMorePages = True
                        Return
                    End If
                    e.Graphics.DrawString(lines(mNext), f, Brushes.Black, e.MarginBounds.Left, y)
                    y += f.Height
                    mNext += 1
                End While
            End Using
            mNext = 0
            e.HasMorePages = False
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinSchedule.CalendarCombo
    Public Enum DateButtonType
        Custom = 0
        Today = 1
        None = 2
    End Enum

    ''' <summary>A button under the drop-down calendar (Today, or a fixed date).</summary>
    Public Class DateButton
        Public Property Caption As String = ""
        Public Property Type As DateButtonType = DateButtonType.Today
        Public Property [Date] As Date = Date.Today
        Public Property Key As String = ""
        Public Property Visible As Boolean = True
    End Class

    Public Class DateButtonsCollection
        Inherits System.Collections.ObjectModel.Collection(Of DateButton)
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinSchedule
    ''' <summary>A date picker: Value (a date, or DBNull.Value when cleared with AllowNull) and the date buttons.</summary>
    Public Class UltraCalendarCombo
        Inherits DateTimePicker
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Kept in a list but never shown, since the drop-down here is the standard month calendar
        ''' of the picker.
        ''' </summary>
        Private ReadOnly mButtons As New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButtonsCollection()
        Private mIsNull As Boolean

        Public Event BeforeDropDown(ByVal sender As Object, ByVal e As CancelEventArgs)
        Public Event AfterDropDown(ByVal sender As Object, ByVal e As EventArgs)
        Public Event AfterCloseUp(ByVal sender As Object, ByVal e As EventArgs)

        Private ReadOnly mTyping As Infragistics.Win.UltraWinEditors.DatePickerTyping

        Public Sub New()
            ShowCheckBox = mAllowNull
            mTyping = New Infragistics.Win.UltraWinEditors.DatePickerTyping(Me, Sub(d) Me.Value = d)
        End Sub

        Public ReadOnly Property DateButtons As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButtonsCollection
            Get
                Return mButtons
            End Get
        End Property

        ''' <summary>The chosen date (Date), or DBNull.Value when cleared (AllowNull, the default).</summary>
        Public Shadows Property Value As Object
            Get
                mTyping.Commit()
                If mIsNull Then Return DBNull.Value
                Return MyBase.Value
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse IsDBNull(value) OrElse (TypeOf value Is String AndAlso CStr(value) = "") Then
                    If AllowNull Then
                        mIsNull = True
                        Checked = False
                        OnValueChanged(EventArgs.Empty)
                        Return
                    End If
                    value = Date.Today
                End If
                mIsNull = False
                Dim d As Date = Convert.ToDateTime(value)
                If d < MinDate Then d = MinDate
                If d > MaxDate Then d = MaxDate
                mKeptValue = d
                If AllowNull AndAlso Not Checked Then Checked = True
                MyBase.Value = d
            End Set
        End Property

        ''' <summary>The chosen date (today when empty).</summary>
        Public ReadOnly Property DateTime As Date
            Get
                mTyping.Commit()
                Return MyBase.Value
            End Get
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If mReadOnly OrElse Not mTyping.KeyPress(e) Then MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            mTyping.Commit()
            MyBase.OnLeave(e)
        End Sub

        Private mAllowNull As Boolean = True
        Public Property AllowNull As Boolean
            Get
                Return mAllowNull
            End Get
            Set(ByVal value As Boolean)
                mAllowNull = value
                ShowCheckBox = value
            End Set
        End Property

        ''' <summary>
        ''' NullDateLabel and the look properties below are stored only; when cleared, the picker
        ''' shows its check box unchecked rather than the label.
        ''' </summary>
        Public Property NullDateLabel As String = ""
        Public Property NonAutoSizeHeight As Integer
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property BorderStyle As UIElementBorderStyle
        Public Property Appearance As New Appearance()
        Public Property DropDownAppearance As New Appearance()
        Public Property UseOsThemes As DefaultableBoolean
        Public Property DisplayStyle As EmbeddableElementDisplayStyle
        Public Property DropDownStyle As DropDownStyle
        Public Property CalendarInfo As UltraCalendarInfo
        Public Property CalendarLook As UltraCalendarLook
        Public Property AutoSelect As Boolean = True
        Public Property AutoSize As Boolean
        Public Property SpinButtonsVisible As Boolean

        Protected Overrides Sub OnDropDown(ByVal eventargs As EventArgs)
            Dim e As New CancelEventArgs()
            ' e.Cancel is not checked, so the drop-down opens anyway, unlike the library, where a
            ' cancel keeps it closed.
            RaiseEvent BeforeDropDown(Me, e)
            MyBase.OnDropDown(eventargs)
            RaiseEvent AfterDropDown(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnCloseUp(ByVal eventargs As EventArgs)
            MyBase.OnCloseUp(eventargs)
            RaiseEvent AfterCloseUp(Me, EventArgs.Empty)
        End Sub

        Private mReadOnly As Boolean
        Private mKeptValue As Date
        Private mRestoring As Boolean

        ''' <summary>While set, the user cannot change the value (a change is undone at once).</summary>
        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(ByVal value As Boolean)
                mReadOnly = value
                mKeptValue = MyBase.Value
            End Set
        End Property

        Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
            If mRestoring Then Return
            If mReadOnly AndAlso MyBase.Value <> mKeptValue Then
                mRestoring = True
                Try
                    MyBase.Value = mKeptValue
                Finally
                    mRestoring = False
                End Try
                Return
            End If
            If AllowNull Then mIsNull = Not Checked
            MyBase.OnValueChanged(eventargs)
        End Sub
    End Class
End Namespace
