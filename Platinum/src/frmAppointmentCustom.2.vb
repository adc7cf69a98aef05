' Declares the controls of a custom appointment form, plus helpers that read scheduler state. A
' one-shot flag lets OnLayoutLoaded move keyboard focus to cmbLocation once each time the flag is
' set to True. Appointments and IsUpdateSuspended expose the scheduler's appointment storage and
' whether updateLockCount is above zero.
Imports DevExpress.XtraScheduler

Partial Public Class frmAppointmentCustom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses, and assigning a new
    ''' control to a field rewires those handlers to it.
    ''' </summary>
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents dtEndDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents tmEndTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents tmStartTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents dtStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chkAllDay As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddContact As System.Windows.Forms.Button
    Friend WithEvents txtRegarding As System.Windows.Forms.TextBox
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblRegarding As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkReminder As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblTypeContact As System.Windows.Forms.Label
    Friend WithEvents txtTypeContact As System.Windows.Forms.TextBox
    Friend WithEvents lblClient As System.Windows.Forms.Label
    Friend WithEvents txtClient As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddClient As System.Windows.Forms.Button
    Friend WithEvents btnAddOrganiser As System.Windows.Forms.Button
    Friend WithEvents chkPrivate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents chkCritical As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkUrgent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmdAddstaff As System.Windows.Forms.Button
    Friend WithEvents chkPreventCalExport As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' A one-shot request that defaults to False, so OnLayoutLoaded changes nothing until this is
    ''' set to True.
    ''' </summary>
    Private ShouldSetKeyboardFocus As Boolean

    Private Sub SetInitialKeyboardFocus()
        ' Focus does nothing and returns False if the control cannot take focus, for example while
        ' hidden or disabled.
        Me.cmbLocation.Focus()
    End Sub

    Private Sub OnLayoutLoaded(ByVal sender As Object, ByVal e As EventArgs)
        If ShouldSetKeyboardFocus Then
            ' Cleared before focusing, so later layout loads leave the user's focus alone unless
            ' the flag is set again.
            ShouldSetKeyboardFocus = False
            Me.SetInitialKeyboardFocus()
        End If
    End Sub
    Protected ReadOnly Property Appointments() As AppointmentStorage
        Get
            ' Looked up through the scheduler's Storage on every read rather than cached, so it always
            ' follows the current storage. It throws if the scheduler or its Storage is Nothing.
            Return scheduler.Storage.Appointments
        End Get
    End Property
    Protected ReadOnly Property IsUpdateSuspended() As Boolean
        Get
            ' A count of 1 or 2 reads as suspended, and 0 or below reads as not suspended.
            Return updateLockCount > 0
        End Get
    End Property
End Class
