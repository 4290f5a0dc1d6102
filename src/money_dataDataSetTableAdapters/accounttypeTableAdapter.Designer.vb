Namespace money_dataDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true)>  _
    Public Class accounttypeTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlServerCe.SqlCeDataAdapter
        
        Private _connection As Global.System.Data.SqlServerCe.SqlCeConnection
        
        Private _clearBeforeFill As Boolean
        
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        Private ReadOnly Property Adapter() As Global.System.Data.SqlServerCe.SqlCeDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        Friend Property Connection() As Global.System.Data.SqlServerCe.SqlCeConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                Me.Adapter.SelectCommand.Connection = value
                Me.Adapter.InsertCommand.Connection = value
                Me.Adapter.DeleteCommand.Connection = value
            End Set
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
            Me._adapter = New Global.System.Data.SqlServerCe.SqlCeDataAdapter
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "accounttype"
            tableMapping.ColumnMappings.Add("type", "type")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.SelectCommand = New Global.System.Data.SqlServerCe.SqlCeCommand
            Me._adapter.SelectCommand.Connection = Me.Connection
            Me._adapter.SelectCommand.CommandText = "SELECT [type] FROM [accounttype]"
            Me._adapter.DeleteCommand = New Global.System.Data.SqlServerCe.SqlCeCommand
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [accounttype] WHERE (([type] = @p1))"
            Dim param As Global.System.Data.SqlServerCe.SqlCeParameter = New Global.System.Data.SqlServerCe.SqlCeParameter
            param.ParameterName = "@p1"
            param.SourceColumn = "type"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.System.Data.SqlServerCe.SqlCeCommand
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [accounttype] ([type]) VALUES (@p1)"
            param = New Global.System.Data.SqlServerCe.SqlCeParameter
            param.ParameterName = "@p1"
            param.SourceColumn = "type"
            Me._adapter.InsertCommand.Parameters.Add(param)
        End Sub
        
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlServerCe.SqlCeConnection
            Me._connection.ConnectionString = Global.PFM.My.MySettings.Default.money_dataConnectionString
        End Sub
        
        Public Overloads Overridable Function Fill(ByVal dataTable As money_dataDataSet.accounttypeDataTable) As Integer
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Return Me.Adapter.Fill(dataTable)
        End Function
        
        Public Overloads Overridable Function Update(ByVal dataTable As money_dataDataSet.accounttypeDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
    End Class
    
End Namespace
