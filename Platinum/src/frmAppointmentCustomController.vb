' Gives the custom appointment form typed access to an appointment's custom fields through a
' DevExpress AppointmentFormController. The public properties read and write fields on
' EditedAppointmentCopy, the copy held by the base controller. The private Source properties read
' and write the same fields on SourceAppointment, the appointment the controller was built with.
' Every accessor looks its field up by name in CustomFields and converts the stored object with
' CStr, CInt or CDate, so each field must exist under exactly that name. Each new controller also
' records itself in a shared list of weak references.
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraScheduler

Partial Public Class frmAppointmentCustom
    Partial Public Class frmAppointmentCustomController
        Inherits AppointmentFormController
        ' Store weak references to all instances.
        Private Shared instances As New List(Of WeakReference)()

        ''' <summary>
        ''' MyBase.New must be the first statement. The shared list is locked because every
        ''' controller adds to it. A WeakReference does not keep a finished controller alive, so
        ''' entries may later point to collected objects.
        ''' </summary>
        Public Sub New(ByVal control As SchedulerControl, ByVal apt As Appointment)
            MyBase.New(control, apt)
            SyncLock instances
                instances.Add(New WeakReference(Me))
            End SyncLock
        End Sub

#Region "Appointmenht Properties for EditedAppointmentCopy"
        ''' <summary>
        ''' The bang operator passes "CustomName" as a string key to the default indexer of
        ''' CustomFields, so the key must match the field's name exactly. Writes here change only
        ''' EditedAppointmentCopy, never SourceAppointment.
        ''' </summary>
        Public Property CustomName() As String
            Get
                Return CStr(EditedAppointmentCopy.CustomFields!CustomName)
            End Get
            Set(ByVal value As String)
                EditedAppointmentCopy.CustomFields!CustomName = value
            End Set
        End Property

        Public Property CustomStatus() As String
            Get
                Return CStr(EditedAppointmentCopy.CustomFields!CustomStatus)
            End Get
            Set(ByVal value As String)
                EditedAppointmentCopy.CustomFields!CustomStatus = value
            End Set
        End Property
        ''' <summary>
        ''' The getter converts through text first: a stored 42 becomes "42" and then 42, and a
        ''' field holding Nothing reads as 0. The setter stores the Integer itself.
        ''' </summary>
        Public Property PatientId() As Integer
            Get
                Return CInt(CStr(EditedAppointmentCopy.CustomFields!PatientId))
            End Get
            Set(ByVal value As Integer)
                EditedAppointmentCopy.CustomFields!PatientId = value
            End Set
        End Property
        ''' <summary>
        ''' CDate converts the stored object directly, so the field must hold a date or text that
        ''' CDate can parse.
        ''' </summary>
        Public Property DateEntered() As DateTime
            Get
                Return CDate(EditedAppointmentCopy.CustomFields!DateEntered)
            End Get
            Set(ByVal value As DateTime)
                EditedAppointmentCopy.CustomFields!DateEntered = value
            End Set
        End Property
        ''' <summary>
        ''' OrigStartDate and OrigEndDate are read and written independently, and nothing here keeps
        ''' the end after the start.
        ''' </summary>
        Public Property OrigStartDate() As DateTime
            Get
                Return CDate(EditedAppointmentCopy.CustomFields!OrigStartDate)
            End Get
            Set(ByVal value As DateTime)
                EditedAppointmentCopy.CustomFields!OrigStartDate = value
            End Set
        End Property
        Public Property OrigEndDate() As DateTime
            Get
                Return CDate(EditedAppointmentCopy.CustomFields!OrigEndDate)
            End Get
            Set(ByVal value As DateTime)
                EditedAppointmentCopy.CustomFields!OrigEndDate = value
            End Set
        End Property
        ''' <summary>
        ''' Unlike PatientId, this getter applies CInt straight to the stored object. Under VB
        ''' conversion rules a numeric string such as "7" still yields 7.
        ''' </summary>
        Public Property UserId() As Integer
            Get
                Return CInt(EditedAppointmentCopy.CustomFields!UserId)
            End Get
            Set(ByVal value As Integer)
                EditedAppointmentCopy.CustomFields!UserId = value
            End Set
        End Property
        Public Property Transportation() As Integer
            Get
                Return CInt(EditedAppointmentCopy.CustomFields!Transportation)
            End Get
            Set(ByVal value As Integer)
                EditedAppointmentCopy.CustomFields!Transportation = value
            End Set
        End Property
        ''' <summary>
        ''' String getters return Nothing when the field holds Nothing, so callers should allow for
        ''' it.
        ''' </summary>
        Public Property TransportationAddress() As String
            Get
                Return CStr(EditedAppointmentCopy.CustomFields!TransportationAddress)
            End Get
            Set(ByVal value As String)
                EditedAppointmentCopy.CustomFields!TransportationAddress = value
            End Set
        End Property
        Public Property TransportationRemarks() As String
            Get
                Return CStr(EditedAppointmentCopy.CustomFields!TransportationRemarks)
            End Get
            Set(ByVal value As String)
                EditedAppointmentCopy.CustomFields!TransportationRemarks = value
            End Set
        End Property
        ''' <summary>
        ''' Alert, AlertActive and AlertRemarks are separate fields, and setting one leaves the
        ''' others unchanged.
        ''' </summary>
        Public Property Alert() As Integer
            Get
                Return CInt(EditedAppointmentCopy.CustomFields!Alert)
            End Get
            Set(ByVal value As Integer)
                EditedAppointmentCopy.CustomFields!Alert = value
            End Set
        End Property
        Public Property AlertActive() As Integer
            Get
                Return CInt(EditedAppointmentCopy.CustomFields!AlertActive)
            End Get
            Set(ByVal value As Integer)
                EditedAppointmentCopy.CustomFields!AlertActive = value
            End Set
        End Property
        Public Property AlertRemarks() As String
            Get
                Return CStr(EditedAppointmentCopy.CustomFields!AlertRemarks)
            End Get
            Set(ByVal value As String)
                EditedAppointmentCopy.CustomFields!AlertRemarks = value
            End Set
        End Property
        Public Property LocationId() As Integer
            Get
                Return CInt(EditedAppointmentCopy.CustomFields!LocationId)
            End Get
            Set(ByVal value As Integer)
                EditedAppointmentCopy.CustomFields!LocationId = value
            End Set
        End Property
        ''' <summary>
        ''' Uses the same name lookup and CInt conversion as the other Integer fields, so a field
        ''' holding Nothing reads as 0.
        ''' </summary>
        Public Property RecurrenceId() As Integer
            Get
                Return CInt(EditedAppointmentCopy.CustomFields!RecurrenceId)
            End Get
            Set(ByVal value As Integer)
                EditedAppointmentCopy.CustomFields!RecurrenceId = value
            End Set
        End Property
#End Region

#Region "Appointment Properties for SourceAppointment"
        ''' <summary>
        ''' These private properties let only this controller read or change the original
        ''' appointment's fields, writing straight to SourceAppointment rather than to the copy.
        ''' There is no Source counterpart for AlertRemarks, LocationId or RecurrenceId.
        ''' </summary>
        Private Property SourceCustomName() As String
            Get
                Return CStr(SourceAppointment.CustomFields!CustomName)
            End Get
            Set(ByVal value As String)
                SourceAppointment.CustomFields!CustomName = value
            End Set
        End Property

        Private Property SourceCustomStatus() As String
            Get
                Return CStr(SourceAppointment.CustomFields!CustomStatus)
            End Get
            Set(ByVal value As String)
                SourceAppointment.CustomFields!CustomStatus = value
            End Set
        End Property
        ''' <summary>
        ''' Like PatientId, this goes through text before CInt, so a stored 42 reads back as 42 and
        ''' Nothing reads as 0.
        ''' </summary>
        Private Property SourcePatientId() As Integer
            Get
                Return CInt(CStr(SourceAppointment.CustomFields!PatientId))
            End Get
            Set(ByVal value As Integer)
                SourceAppointment.CustomFields!PatientId = value
            End Set
        End Property
        Private Property SourceDateEntered() As DateTime
            Get
                Return CDate(SourceAppointment.CustomFields!DateEntered)
            End Get
            Set(ByVal value As DateTime)
                SourceAppointment.CustomFields!DateEntered = value
            End Set
        End Property
        Private Property SourceOrigStartDate() As DateTime
            Get
                Return CDate(SourceAppointment.CustomFields!OrigStartDate)
            End Get
            Set(ByVal value As DateTime)
                SourceAppointment.CustomFields!OrigStartDate = value
            End Set
        End Property
        Private Property SourceOrigEndDate() As DateTime
            Get
                Return CDate(SourceAppointment.CustomFields!OrigEndDate)
            End Get
            Set(ByVal value As DateTime)
                SourceAppointment.CustomFields!OrigEndDate = value
            End Set
        End Property
        ''' <summary>
        ''' Unlike UserId, this getter reads through CStr first. The result for a numeric value is
        ''' the same: 7 becomes "7" and then 7.
        ''' </summary>
        Private Property SourceUserId() As Integer
            Get
                Return CInt(CStr(SourceAppointment.CustomFields!UserId))
            End Get
            Set(ByVal value As Integer)
                SourceAppointment.CustomFields!UserId = value
            End Set
        End Property
        Private Property SourceTransportation() As Integer
            Get
                Return CInt(CStr(SourceAppointment.CustomFields!Transportation))
            End Get
            Set(ByVal value As Integer)
                SourceAppointment.CustomFields!Transportation = value
            End Set
        End Property
        Private Property SourceTransportationAddress() As String
            Get
                Return CStr(SourceAppointment.CustomFields!TransportationAddress)
            End Get
            Set(ByVal value As String)
                SourceAppointment.CustomFields!TransportationAddress = value
            End Set
        End Property
        Private Property SourceTransportationRemarks() As String
            Get
                Return CStr(SourceAppointment.CustomFields!TransportationRemarks)
            End Get
            Set(ByVal value As String)
                SourceAppointment.CustomFields!TransportationRemarks = value
            End Set
        End Property
        ''' <summary>
        ''' SourceAlert and SourceAlertActive also convert through text before CInt, so a field
        ''' holding Nothing reads as 0.
        ''' </summary>
        Private Property SourceAlert() As Integer
            Get
                Return CInt(CStr(SourceAppointment.CustomFields!Alert))
            End Get
            Set(ByVal value As Integer)
                SourceAppointment.CustomFields!Alert = value
            End Set
        End Property
        Private Property SourceAlertActive() As Integer
            Get
                Return CInt(CStr(SourceAppointment.CustomFields!AlertActive))
            End Get
            Set(ByVal value As Integer)
                SourceAppointment.CustomFields!AlertActive = value
            End Set
        End Property

#End Region

    End Class
End Class
