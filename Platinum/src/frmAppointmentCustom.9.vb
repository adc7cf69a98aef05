' Extends the scheduler's appointment form controller so that custom fields stored on the source
' appointment take part in change detection and saving. The private Source properties read and
' write those fields by key on SourceAppointment.CustomFields. IsAppointmentChanged compares each
' source value with the form's current value. ApplyCustomFieldsValues copies the current values
' back into the source, so once they are applied the two sides match and the comparison finds no
' custom change.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.UI

Partial Public Class frmAppointmentCustom

    Inherits Form

    Partial Public Class frmAppointmentCustomController

        Inherits AppointmentFormController

#Region "Source Field"
        Private Shadows Property SourceAlertRemarks() As String
            Get
                Return CType(SourceAppointment.CustomFields("AlertRemarks"), String)
            End Get
            Set(ByVal value As String)
                SourceAppointment.CustomFields("AlertRemarks") = value
            End Set
        End Property

        Private Shadows Property SourceLocationId() As Integer
            Get
                ' The stored value is converted to String and then parsed, so an Integer written
                ' by the setter, such as 7, reads back as 7, and a field that is absent or Nothing
                ' reads as 0.
                Return CInt(CType(SourceAppointment.CustomFields("LocationId"), String))
            End Get
            Set(ByVal value As Integer)
                SourceAppointment.CustomFields("LocationId") = value
            End Set
        End Property

        Private Shadows Property SourceRecurrenceId() As Integer
            Get
                Return CInt(CType(SourceAppointment.CustomFields("RecurrenceId"), String))
            End Get
            Set(ByVal value As Integer)
                SourceAppointment.CustomFields("RecurrenceId") = value
            End Set
        End Property
#End Region

#Region " Apts Activities "
        ''' <summary>
        ''' The base comparison runs first; a difference in any custom field then counts as a change even
        ''' when the base reports none.
        ''' </summary>
        Public Overrides Function IsAppointmentChanged() As Boolean
            ' Custom fields are checked only when the base finds no change, and the first mismatch
            ' returns True without testing the rest.
            If Not MyBase.IsAppointmentChanged Then
                If SourceCustomName <> CustomName OrElse SourceCustomStatus <> CustomStatus Then Return True
                If Not Object.Equals(SourcePatientId, PatientId) Then Return True
                If Not Object.Equals(SourceTransportation, Transportation) Then Return True
                If Not Object.Equals(SourceTransportationAddress, TransportationAddress) Then Return True
                If Not Object.Equals(SourceTransportationRemarks, TransportationRemarks) Then Return True
                ' Object.Equals on the boxed Integers compares by value, so 5 against 5 counts as
                ' unchanged.
                If Not Object.Equals(SourceLocationId, LocationId) Then Return True
                If Not Object.Equals(SourceRecurrenceId, RecurrenceId) Then Return True
                If Not Object.Equals(SourceAlert, Alert) Then Return True
                If Not Object.Equals(SourceAlertActive, AlertActive) Then Return True
                If Not Object.Equals(SourceAlertRemarks, AlertRemarks) Then Return True
                Return False
            Else : Return True
            End If
        End Function

#End Region

#Region "Methods"
        ''' <summary>
        ''' Writes every current form value into the source's custom fields, covering the same set
        ''' that IsAppointmentChanged compares.
        ''' </summary>
        Protected Overrides Sub ApplyCustomFieldsValues()
            SourceCustomName = CustomName
            SourceCustomStatus = CustomStatus
            SourcePatientId = PatientId
            SourceTransportation = Transportation
            SourceTransportationAddress = TransportationAddress
            SourceTransportationRemarks = TransportationRemarks
            SourceLocationId = LocationId
            SourceRecurrenceId = RecurrenceId
            SourceAlert = Alert
            SourceAlertActive = AlertActive
            SourceAlertRemarks = AlertRemarks
        End Sub

#End Region
    End Class

End Class
