' Declares the controls and data fields of a Windows Forms dialog for editing location records:
' address, contact, phone, city and zip inputs, an active check box, and delete, cancel and
' add-zip-code buttons. The constructor builds these controls by calling InitializeComponent, and
' Dispose releases the component container before disposing the base form.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.ErrorProvider
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLocations

    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents txtLocationRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtLocationContact As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtLocationExt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLocationExt1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' A MaskedTextBox only accepts input that fits its mask pattern.
    ''' </summary>
    Friend WithEvents txtLocationPhone2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtLocationPhone1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ckActive As System.Windows.Forms.CheckBox
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' An ErrorProvider shows an error icon and message beside whichever control SetError is called
    ''' on.
    ''' </summary>
    Friend WithEvents ErrorProviderLocation As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This is a DevExpress button, while the other buttons are standard WinForms buttons.
    ''' </summary>
    Friend WithEvents btnAddZipCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As System.Windows.Forms.Button

    ' Our DataSet for the lookup values
    Private objDataSet As New DataSet
    ''' <summary>
    ''' The adapter starts with no commands or connection, so these must be set before Fill or
    ''' Update is called.
    ''' </summary>
    Dim DataAdapter As New SqlDataAdapter
    ''' <summary>
    ''' Until assigned, MHAID is 0 and ckFlag is False.
    ''' </summary>
    Dim MHAID As Long
    Dim ckFlag As Boolean

    ''' <summary>
    ''' The controls do not exist until InitializeComponent returns, so any code that uses them must
    ''' come after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed even if disposing the components
        ' throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), not
            ' from the finalizer, and is skipped when it is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
