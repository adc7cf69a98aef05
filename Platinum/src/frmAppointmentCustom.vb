' Provides a dialog for booking or editing a scheduler appointment, with patient, time, status,
' transport and alert fields. Each constructed form adds a weak reference to itself to a list
' shared by all instances. It then builds a controller around the given scheduler and appointment
' and creates its controls. Finally it copies the appointment's start and end into the controller
' before filling the patient list and syncing the controls.
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAppointmentCustom
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblPatient As System.Windows.Forms.Label
    Friend WithEvents cboPatient As System.Windows.Forms.ComboBox
    Friend WithEvents dtStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents timeStart As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents timeEnd As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents dtEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents checkAllDay As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents edStatus As DevExpress.XtraScheduler.UI.AppointmentStatusEdit
    Friend WithEvents edLabel As DevExpress.XtraScheduler.UI.AppointmentLabelEdit
    Friend WithEvents txCustomName As System.Windows.Forms.TextBox
    Friend WithEvents txCustomStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents btnRecurrence As System.Windows.Forms.Button
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnOK1 As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ckNeedsTransportation As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTRRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTRAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnGetAddress As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnViewPatientInfo As System.Windows.Forms.Button
    Friend WithEvents ckAlert As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAlertRemarks As System.Windows.Forms.TextBox
    Friend WithEvents ckAlertActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ckEmailReminder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnTravel As System.Windows.Forms.Button
    Friend WithEvents ckEmailRemarks As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Scheduler the form was opened for; the same control is handed to the controller.
    ''' </summary>
    Private scheduler As SchedulerControl
    ''' <summary>
    ''' The appointment object being edited, the same instance the controller wraps.
    ''' </summary>
    Private editedAppointment As Appointment
    ''' <summary>
    ''' Caller's request to open the recurrence editor, stored as passed to the constructor.
    ''' </summary>
    Private openRecurrenceForm As Boolean
    Private currentId As Integer
    Private currentFlag As Short
    Private controller As frmAppointmentCustomController
    ''' <summary>
    ''' Shared by every instance, so it lists all forms of this type ever constructed; weak
    ''' references let closed forms be collected.
    ''' </summary>
    Private Shared formCollection As New List(Of WeakReference)()

    ''' <summary>
    ''' The default instance (My.Forms.frmAppointmentCustom) books a new appointment on the main
    ''' window's calendar.
    ''' </summary>
    Public Sub New()
        ' Passing False means no recurrence editor is requested for this new Normal appointment.
        Me.New(My.Forms.frmMain.SchedulerControl1, New Appointment(AppointmentType.Normal), False)
    End Sub

    Public Sub New(ByVal control As SchedulerControl, ByVal Apt As Appointment, ByVal openRecurrenceForm As Boolean)
        MyBase.New()

        ' The list is shared across instances and List(Of T) is not thread-safe, so additions are
        ' locked.
        SyncLock formCollection
            formCollection.Add(New WeakReference(Me))
        End SyncLock
        Me.openRecurrenceForm = False

        Me.openRecurrenceForm = openRecurrenceForm
        ' Edits flow through this controller, which holds the same scheduler and appointment as
        ' the fields below.
        Me.controller = New frmAppointmentCustomController(control, Apt)
        Me.editedAppointment = Apt
        Me.scheduler = control
        Me.startControl = control : Me.acl1 = control
        Me.form1 = Me.controller
        InitializeComponent()

        ' Runs after InitializeComponent so the controls exist; an appointment from 9:00 to 9:30
        ' gives a display range of 9:00 to 9:30.
        Me.controller.DisplayStart = Apt.Start
        Me.controller.DisplayEnd = Apt.End

        ' The patient list is filled first, then UpdateFormControls pushes the controller's values
        ' into the controls.
        PopulateComboBox()
        UpdateFormControls()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose; the Finally block still calls
            ' the base Dispose if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
