Option Strict Off
Option Explicit On

Namespace PlatinumDataSetTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class AppointmentsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Connection = value
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Appointments"
            tableMapping.ColumnMappings.Add("UniqueID", "UniqueID")
            tableMapping.ColumnMappings.Add("Type", "Type")
            tableMapping.ColumnMappings.Add("StartDate", "StartDate")
            tableMapping.ColumnMappings.Add("EndDate", "EndDate")
            tableMapping.ColumnMappings.Add("AllDay", "AllDay")
            tableMapping.ColumnMappings.Add("Subject", "Subject")
            tableMapping.ColumnMappings.Add("Location", "Location")
            tableMapping.ColumnMappings.Add("Description", "Description")
            tableMapping.ColumnMappings.Add("Status", "Status")
            tableMapping.ColumnMappings.Add("Label", "Label")
            tableMapping.ColumnMappings.Add("ResourceID", "ResourceID")
            tableMapping.ColumnMappings.Add("ReminderInfo", "ReminderInfo")
            tableMapping.ColumnMappings.Add("RecurrenceInfo", "RecurrenceInfo")
            tableMapping.ColumnMappings.Add("PatientId", "PatientId")
            tableMapping.ColumnMappings.Add("UserId", "UserId")
            tableMapping.ColumnMappings.Add("DateEntered", "DateEntered")
            tableMapping.ColumnMappings.Add("Transportation", "Transportation")
            tableMapping.ColumnMappings.Add("RecurrenceId", "RecurrenceId")
            tableMapping.ColumnMappings.Add("LocationId", "LocationId")
            tableMapping.ColumnMappings.Add("TransportationRemarks", "TransportationRemarks")
            tableMapping.ColumnMappings.Add("TransportationAddress", "TransportationAddress")
            tableMapping.ColumnMappings.Add("OrigStartDate", "OrigStartDate")
            tableMapping.ColumnMappings.Add("OrigEndDate", "OrigEndDate")
            tableMapping.ColumnMappings.Add("Alert", "Alert")
            tableMapping.ColumnMappings.Add("AlertRemarks", "AlertRemarks")
            tableMapping.ColumnMappings.Add("AlertActive", "AlertActive")
            Me._adapter.TableMappings.Add(tableMapping)
            Dim columns As String() = {"Type", "StartDate", "EndDate", "AllDay", "Subject", "Location", "Description", "Status", "Label", "ResourceID", "ReminderInfo", "RecurrenceInfo", "PatientId", "UserId", "DateEntered", "Transportation", "RecurrenceId", "LocationId", "TransportationRemarks", "TransportationAddress", "OrigStartDate", "OrigEndDate", "Alert", "AlertRemarks", "AlertActive"}
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO dbo.Appointments (" & String.Join(", ", columns) & ") VALUES (@" & String.Join(", @", columns) & "); SELECT UniqueID FROM dbo.Appointments WHERE UniqueID = SCOPE_IDENTITY()"
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE dbo.Appointments SET " & String.Join(", ", Array.ConvertAll(columns, Function(c) c & " = @" & c)) & " WHERE UniqueID = @Original_UniqueID"
            For Each column As String In columns
                Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter With {.ParameterName = "@" & column, .SourceColumn = column})
                Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter With {.ParameterName = "@" & column, .SourceColumn = column})
            Next
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter With {.ParameterName = "@Original_UniqueID", .SourceColumn = "UniqueID", .SourceVersion = Global.System.Data.DataRowVersion.Original})
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand("DELETE FROM dbo.Appointments WHERE UniqueID = @Original_UniqueID", Me.Connection)
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter With {.ParameterName = "@Original_UniqueID", .SourceColumn = "UniqueID", .SourceVersion = Global.System.Data.DataRowVersion.Original})
        End Sub
        
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection
            Me._connection.ConnectionString = Global.Platinum.My.MySettings.Default.PlatinumConnectionString
        End Sub
        
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(1) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT UniqueID, Type, StartDate, EndDate, AllDay, Subject, Location, Descriptio"& _ 
                "n, Status, Label, ResourceID, ReminderInfo, RecurrenceInfo, PatientId, UserId, D"& _ 
                "ateEntered, Transportation, RecurrenceId, LocationId, TransportationRemarks, Tra"& _ 
                "nsportationAddress, OrigStartDate, OrigEndDate, Alert, AlertRemarks, AlertActive"& _ 
                " FROM dbo.Appointments"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT UniqueID, Type, StartDate, EndDate, AllDay, Subject, Location, Descriptio"& _ 
                "n, Status, Label, ResourceID, ReminderInfo, RecurrenceInfo, PatientId, UserId, D"& _ 
                "ateEntered, Transportation, RecurrenceId, LocationId, TransportationRemarks, Tra"& _ 
                "nsportationAddress, OrigStartDate, OrigEndDate, Alert, AlertRemarks, AlertActive"& _ 
                " FROM dbo.Appointments WHERE (StartDate < @EndDate AND EndDate > @StartDate) OR "& _ 
                "Type <> 0"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@StartDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "StartDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EndDate", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EndDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PlatinumDataSet.AppointmentsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByFetch(ByVal dataTable As PlatinumDataSet.AppointmentsDataTable, ByVal StartDate As Date, ByVal EndDate As Date) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(StartDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(EndDate,Date)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
    End Class
End Namespace
