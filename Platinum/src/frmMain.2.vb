' Declares the form's shared state: flags for the event source and processing, a dataset, data
' adapter and appointment dataset, a 101-slot section array, and the scheduler's current interval,
' day counts and date. The constructor builds the designer components and then subscribes to the
' scheduler storage's FetchAppointments event. Dispose releases the component container before the
' base form cleans up.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSpellChecker
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.Commands

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim IsFromBindingSource As Boolean = False
    Dim GetDataSet As DataSet = New DataSet
    Dim AppointmentsDataSet As DataSet = New DataSet
    Dim GetDataAdapter As SqlDataAdapter = New SqlDataAdapter
    Dim UpdateCategory As Boolean = False
    Dim IsFromListView As Boolean = False
    Dim LoadedAppointment As String = ""
    Dim AppointmentIsNew As String = ""
    Dim IsAppResource As Boolean = False
    Dim IsEventInitiated As Boolean = False
    Dim CheckSections As Boolean = False
    ''' <summary>
    ''' VB array bounds are inclusive, so New String(100) gives 101 slots, indices 0 through 100.
    ''' </summary>
    Dim CommaSeparatedSections() As String = New String(100) {}
    Dim IsProcessing As Boolean = False
    Public pIsPatientInformationDisplayed As Boolean = False

    Dim CurrentInterval As TimeInterval = New TimeInterval
    Dim DaysSelected As Integer = 0
    Dim DaysShift As Integer = 0
    Dim CurrDate As DateTime = New DateTime
    Dim CurrTimeInterval As Integer = 1

    ''' <summary>
    ''' Alpha 90 of 255 makes this a translucent dark gray brush.
    ''' </summary>
    Dim CatColorBrush As SolidBrush = New SolidBrush(Color.FromArgb(90, 50, 50, 50))

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The handler is attached in code after InitializeComponent, so it is in place before the
        ' constructor returns.
        AddHandler schedulerStorage1.FetchAppointments, AddressOf schedulerStorage1_FetchAppointments

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region
End Class
