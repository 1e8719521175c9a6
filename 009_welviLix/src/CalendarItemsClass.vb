''' <summary>
''' Holds one calendar activity as a data object that raises PropertyChanged when a property is set
''' to a different value, so views bound to it can refresh. Every property follows the same pattern:
''' compare with the backing field, store the value, then notify using the property's own name.
''' Setting an equal value raises nothing. Strings start as String.Empty, numbers as 0, AllDay as
''' True and the three dates as Date.MinValue, so a new item has no Nothing strings.
''' </summary>
Public Class CalendarItemsClass : Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Starts as Guid.Empty and nothing here assigns a fresh one, so items need Id set before they
    ''' can be told apart.
    ''' </summary>
    Private _id As Guid
    Private _fileNumber As String = String.Empty
    Private _activityCode As String = String.Empty
    Private _activityName As String = String.Empty
    Private _assignedTo As String = String.Empty
    ''' <summary>
    ''' The dates are stored as nullable values. A date never set reads as Date.MinValue; a cleared
    ''' date reads as Nothing.
    ''' </summary>
    Private _startDate As Date? = Date.MinValue
    Private _needByDate As Date? = Date.MinValue
    Private _finishDate As Date? = Date.MinValue
    Private _manager As String = String.Empty
    Private _isCritical As Boolean = False
    Private _notes As String = String.Empty
    Private _allDay As Boolean = True
    Private _criticalItemId As Integer = 0
    Private _activityType As Integer = 0
    Private _trackingName As String = String.Empty

    Public Property Id As Guid
        Get
            Return _id
        End Get
        Set(ByVal value As Guid)
            ' Guids compare by value, so assigning an equal Guid from another source raises no
            ' event.
            If _id <> value Then
                _id = value
                OnPropertyChanged("Id")
            End If
        End Set
    End Property

    Public Property FileNumber As String
        Get
            Return _fileNumber
        End Get
        Set(ByVal value As String)
            ' Visual Basic's string <> treats Nothing and String.Empty as equal, so replacing one
            ' with the other raises no event. Every string property here behaves the same way.
            If _fileNumber <> value Then
                _fileNumber = value
                OnPropertyChanged("FileNumber")
            End If
        End Set
    End Property

    Public Property ActivityName As String
        Get
            Return _activityName
        End Get
        Set(ByVal value As String)
            If _activityName <> value Then
                _activityName = value
                OnPropertyChanged("ActivityName")
            End If
        End Set
    End Property

    Public Property ActivityCode As String
        Get
            Return _activityCode
        End Get
        Set(ByVal value As String)
            If _activityCode <> value Then
                _activityCode = value
                OnPropertyChanged("ActivityCode")
            End If
        End Set
    End Property

    Public Property AssignedTo As String
        Get
            Return _assignedTo
        End Get
        Set(ByVal value As String)
            If _assignedTo <> value Then
                _assignedTo = value
                OnPropertyChanged("AssignedTo")
            End If
        End Set
    End Property

    Public Property StartDate As Date?
        Get
            Return _startDate
        End Get
        Set(ByVal value As Date?)
            ' Setting Nothing clears the date. Nullable.Equals treats Nothing as a value, so
            ' clearing a set date raises an event. NeedByDate and FinishDate behave the same way.
            If Not Nullable.Equals(_startDate, value) Then
                _startDate = value
                OnPropertyChanged("StartDate")
            End If
        End Set
    End Property

    Public Property NeedByDate As Date?
        Get
            Return _needByDate
        End Get
        Set(ByVal value As Date?)
            If Not Nullable.Equals(_needByDate, value) Then
                _needByDate = value
                OnPropertyChanged("NeedByDate")
            End If
        End Set
    End Property

    Public Property FinishDate As Date?
        Get
            Return _finishDate
        End Get
        Set(ByVal value As Date?)
            If Not Nullable.Equals(_finishDate, value) Then
                _finishDate = value
                OnPropertyChanged("FinishDate")
            End If
        End Set
    End Property

    Public Property Manager As String
        Get
            Return _manager
        End Get
        Set(ByVal value As String)
            If _manager <> value Then
                _manager = value
                OnPropertyChanged("Manager")
            End If
        End Set
    End Property

    Public Property IsCritical As Boolean
        Get
            Return _isCritical
        End Get
        Set(ByVal value As Boolean)
            If _isCritical <> value Then
                _isCritical = value
                OnPropertyChanged("IsCritical")
            End If
        End Set
    End Property

    Public Property Notes As String
        Get
            Return _notes
        End Get
        Set(ByVal value As String)
            If _notes <> value Then
                _notes = value
                OnPropertyChanged("Notes")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True, so a new item counts as all-day until a caller sets it False.
    ''' </summary>
    Public Property AllDay As Boolean
        Get
            Return Me._allDay
        End Get
        Set(ByVal value As Boolean)
            If Me._allDay <> value Then
                Me._allDay = value
                Me.OnPropertyChanged("AllDay")
            End If
        End Set
    End Property

    Public Property CriticalItemId As Integer
        Get
            Return Me._criticalItemId
        End Get
        Set(ByVal value As Integer)
            ' No range check is made: any Integer, including 0 and negatives, is stored and
            ' reported.
            If Me._criticalItemId <> value Then
                Me._criticalItemId = value
                Me.OnPropertyChanged("CriticalItemId")
            End If
        End Set
    End Property

    Public Property ActivityType As Integer
        Get
            Return Me._activityType
        End Get
        Set(ByVal value As Integer)
            ' Same pattern as CriticalItemId. 0 is the starting value, so setting 0 on a new item
            ' raises nothing.
            If Me._activityType <> value Then
                Me._activityType = value
                Me.OnPropertyChanged("ActivityType")
            End If
        End Set
    End Property

    Public Property TrackingName As String
        Get
            Return Me._trackingName
        End Get
        Set(ByVal value As String)
            If Me._trackingName <> value Then
                Me._trackingName = value
                Me.OnPropertyChanged("TrackingName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Visual Basic generates the hidden delegate field PropertyChangedEvent for this event, and
    ''' OnPropertyChanged reads that field to see whether anyone is listening.
    ''' </summary>
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Each setter calls this after storing the new value, so handlers that read the property see
    ''' the updated value. It is Overridable, so a subclass can hook every notification.
    ''' </summary>
    Protected Overridable Sub OnPropertyChanged(ByVal propertyName As String)
        ' With no subscribers this skips building the event arguments. RaiseEvent alone would also
        ' do nothing in that case.
        If Me.PropertyChangedEvent IsNot Nothing Then
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))

        End If
    End Sub
End Class
