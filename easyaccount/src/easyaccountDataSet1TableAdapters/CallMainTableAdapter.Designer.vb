Namespace easyaccountDataSet1TableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class CallMainTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "CallMain"
            tableMapping.ColumnMappings.Add("CallID", "CallID")
            tableMapping.ColumnMappings.Add("CallNumber", "CallNumber")
            tableMapping.ColumnMappings.Add("CustomerID", "CustomerID")
            tableMapping.ColumnMappings.Add("CustomerName", "CustomerName")
            tableMapping.ColumnMappings.Add("Street", "Street")
            tableMapping.ColumnMappings.Add("Area", "Area")
            tableMapping.ColumnMappings.Add("Place", "Place")
            tableMapping.ColumnMappings.Add("Pincode", "Pincode")
            tableMapping.ColumnMappings.Add("Date", "Date")
            tableMapping.ColumnMappings.Add("Complaint", "Complaint")
            tableMapping.ColumnMappings.Add("CallReceivedBy", "CallReceivedBy")
            tableMapping.ColumnMappings.Add("CallType", "CallType")
            tableMapping.ColumnMappings.Add("IsMaterialRecd", "IsMaterialRecd")
            tableMapping.ColumnMappings.Add("CompID", "CompID")
            tableMapping.ColumnMappings.Add("Year", "Year")
            tableMapping.ColumnMappings.Add("ReportID", "ReportID")
            tableMapping.ColumnMappings.Add("ServiceEngineer", "ServiceEngineer")
            tableMapping.ColumnMappings.Add("EmpID", "EmpID")
            tableMapping.ColumnMappings.Add("CallNumberStr", "CallNumberStr")
            tableMapping.ColumnMappings.Add("LedgerID", "LedgerID")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [CallMain] WHERE (([CallID] = @Original_CallID) AND ([CallNumber] = @"& _ 
                "Original_CallNumber) AND ([CustomerID] = @Original_CustomerID) AND ([CustomerNam"& _ 
                "e] = @Original_CustomerName) AND ([Street] = @Original_Street) AND ([Area] = @Or"& _ 
                "iginal_Area) AND ([Place] = @Original_Place) AND ([Pincode] = @Original_Pincode)"& _ 
                " AND ([Date] = @Original_Date) AND ([CallReceivedBy] = @Original_CallReceivedBy)"& _ 
                " AND ([IsMaterialRecd] = @Original_IsMaterialRecd) AND ([CompID] = @Original_Comp"& _ 
                "ID) AND ([Year] = @Original_Year) AND ([ReportID] = @Original_ReportID) AND ([Se"& _ 
                "rviceEngineer] = @Original_ServiceEngineer) AND ([EmpID] = @Original_EmpID) AND ("& _ 
                "[CallNumberStr] = @Original_CallNumberStr) AND ([LedgerID] = @Original_LedgerID)"& _ 
                ")"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CallID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CallNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Street", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Street", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Area", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Area", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Place", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Place", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Pincode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pincode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Date", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CallReceivedBy", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallReceivedBy", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsMaterialRecd", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsMaterialRecd", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CompID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Year", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReportID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReportID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ServiceEngineer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ServiceEngineer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EmpID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EmpID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CallNumberStr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallNumberStr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LedgerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [CallMain] ([CallNumber], [CustomerID], [CustomerName], [Street], [Ar"& _ 
                "ea], [Place], [Pincode], [Date], [Complaint], [CallReceivedBy], [CallType], [IsM"& _ 
                "aterialRecd], [CompID], [Year], [ReportID], [ServiceEngineer], [EmpID], [CallNum"& _ 
                "berStr], [LedgerID]) VALUES (@CallNumber, @CustomerID, @CustomerName, @Street, @"& _ 
                "Area, @Place, @Pincode, @Date, @Complaint, @CallReceivedBy, @CallType, @IsMateri"& _ 
                "alRecd, @CompID, @Year, @ReportID, @ServiceEngineer, @EmpID, @CallNumberStr, @Le"& _ 
                "dgerID);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT CallID, CallNumber, CustomerID, Customer"& _ 
                "Name, Street, Area, Place, Pincode, Date, Complaint, CallReceivedBy, CallType, I"& _ 
                "sMaterialRecd, CompID, Year, ReportID, ServiceEngineer, EmpID, CallNumberStr, Le"& _ 
                "dgerID FROM CallMain WHERE (CallID = SCOPE_IDENTITY()) ORDER BY CallNumberStr DES"& _ 
                "C"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CallNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Street", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Street", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Area", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Area", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Place", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Place", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Pincode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pincode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Date", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Complaint", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Complaint", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CallReceivedBy", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallReceivedBy", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CallType", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsMaterialRecd", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsMaterialRecd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Year", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReportID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReportID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ServiceEngineer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ServiceEngineer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EmpID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EmpID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CallNumberStr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallNumberStr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [CallMain] SET [CallNumber] = @CallNumber, [CustomerID] = @CustomerID, [Cu"& _ 
                "stomerName] = @CustomerName, [Street] = @Street, [Area] = @Area, [Place] = @Plac"& _ 
                "e, [Pincode] = @Pincode, [Date] = @Date, [Complaint] = @Complaint, [CallReceived"& _ 
                "By] = @CallReceivedBy, [CallType] = @CallType, [IsMaterialRecd] = @IsMaterialRec"& _ 
                "d, [CompID] = @CompID, [Year] = @Year, [ReportID] = @ReportID, [ServiceEngineer]"& _ 
                " = @ServiceEngineer, [EmpID] = @EmpID, [CallNumberStr] = @CallNumberStr, [LedgerI"& _ 
                "D] = @LedgerID WHERE (([CallID] = @Original_CallID) AND ([CallNumber] = @Origina"& _ 
                "l_CallNumber) AND ([CustomerID] = @Original_CustomerID) AND ([CustomerName] = @O"& _ 
                "riginal_CustomerName) AND ([Street] = @Original_Street) AND ([Area] = @Original_A"& _ 
                "rea) AND ([Place] = @Original_Place) AND ([Pincode] = @Original_Pincode) AND ([Da"& _ 
                "te] = @Original_Date) AND ([CallReceivedBy] = @Original_CallReceivedBy) AND ([IsM"& _ 
                "aterialRecd] = @Original_IsMaterialRecd) AND ([CompID] = @Original_CompID) AND (["& _ 
                "Year] = @Original_Year) AND ([ReportID] = @Original_ReportID) AND ([ServiceEngine"& _ 
                "er] = @Original_ServiceEngineer) AND ([EmpID] = @Original_EmpID) AND ([CallNumberS"& _ 
                "tr] = @Original_CallNumberStr) AND ([LedgerID] = @Original_LedgerID));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SE"& _ 
                "LECT CallID, CallNumber, CustomerID, CustomerName, Street, Area, Place, Pincode, "& _ 
                "Date, Complaint, CallReceivedBy, CallType, IsMaterialRecd, CompID, Year, ReportID"& _ 
                ", ServiceEngineer, EmpID, CallNumberStr, LedgerID FROM CallMain WHERE (CallID = @"& _ 
                "CallID) ORDER BY CallNumberStr DESC"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CallNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallNumber", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Street", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Street", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Area", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Area", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Place", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Place", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Pincode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pincode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Date", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Complaint", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Complaint", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CallReceivedBy", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallReceivedBy", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CallType", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsMaterialRecd", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsMaterialRecd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Year", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReportID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReportID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ServiceEngineer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ServiceEngineer", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EmpID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EmpID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CallNumberStr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallNumberStr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CallID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CallNumber", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallNumber", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CustomerName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Street", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Street", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Area", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Area", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Place", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Place", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Pincode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Pincode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Date", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CallReceivedBy", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallReceivedBy", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_IsMaterialRecd", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IsMaterialRecd", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CompID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Year", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReportID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReportID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ServiceEngineer", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ServiceEngineer", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EmpID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EmpID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CallNumberStr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CallNumberStr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LedgerID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CallID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CallID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.easyaccountConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(1) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT     CallID, CallNumber, CustomerID, CustomerName, Street, Area, Place,"& _ 
                " Pincode, Date, Complaint, CallReceivedBy, CallType, IsMaterialRecd, CompID, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "                      Year, ReportID, ServiceEngineer, EmpID, CallNumberStr, LedgerID"& _ 
                Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         CallMain"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE     (CompID = @CompID) AND (Y"& _ 
                "ear = @Year)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY CallNumberStr DESC"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Year", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT Area, CallID, CallNumber, CallNumberStr, CallReceivedBy, CallType, CompID"& _ 
                ", Complaint, CustomerID, CustomerName, Date, EmpID, IsMaterialRecd, LedgerID, Pi"& _ 
                "ncode, Place, ReportID, ServiceEngineer, Street, Year FROM CallMain WHERE (CompI"& _ 
                "D = @CompID) AND (Year = @Year) AND (CallNumberStr LIKE @CallNumberStr + '%') OR"& _ 
                "DER BY CallNumberStr DESC"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Year", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CallNumberStr", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "CallNumberStr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function FillByCallNumber(ByVal dataTable As easyaccountDataSet1.CallMainDataTable, ByVal CompID As Integer, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal CompID As Integer, ByVal Year As String) As easyaccountDataSet1.CallMainDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            Dim dataTable As easyaccountDataSet1.CallMainDataTable = New easyaccountDataSet1.CallMainDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByCallNumberLike(ByVal dataTable As easyaccountDataSet1.CallMainDataTable, ByVal CompID As Integer, ByVal Year As String, ByVal CallNumberStr As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (CallNumberStr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CallNumberStr")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(CallNumberStr,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy(ByVal CompID As Integer, ByVal Year As String, ByVal CallNumberStr As String) As easyaccountDataSet1.CallMainDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (CallNumberStr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CallNumberStr")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(CallNumberStr,String)
            End If
            Dim dataTable As easyaccountDataSet1.CallMainDataTable = New easyaccountDataSet1.CallMainDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As easyaccountDataSet1.CallMainDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As easyaccountDataSet1) As Integer
            Return Me.Adapter.Update(dataSet, "CallMain")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_CallID As Integer, ByVal Original_CallNumber As Integer, ByVal Original_CustomerID As Integer, ByVal Original_CustomerName As String, ByVal Original_Street As String, ByVal Original_Area As String, ByVal Original_Place As String, ByVal Original_Pincode As String, ByVal Original_Date As Date, ByVal Original_CallReceivedBy As String, ByVal Original_IsMaterialRecd As Boolean, ByVal Original_CompID As Integer, ByVal Original_Year As String, ByVal Original_ReportID As Integer, ByVal Original_ServiceEngineer As String, ByVal Original_EmpID As Integer, ByVal Original_CallNumberStr As String, ByVal Original_LedgerID As Integer) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_CallID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_CallNumber,Integer)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_CustomerID,Integer)
            If (Original_CustomerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CustomerName")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_CustomerName,String)
            End If
            If (Original_Street Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Street")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Street,String)
            End If
            If (Original_Area Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Area")
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_Area,String)
            End If
            If (Original_Place Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Place")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Place,String)
            End If
            If (Original_Pincode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Pincode")
            Else
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_Pincode,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_Date,Date)
            If (Original_CallReceivedBy Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CallReceivedBy")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_CallReceivedBy,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_IsMaterialRecd,Boolean)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_CompID,Integer)
            If (Original_Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Year")
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_Year,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_ReportID,Integer)
            If (Original_ServiceEngineer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ServiceEngineer")
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_ServiceEngineer,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_EmpID,Integer)
            If (Original_CallNumberStr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CallNumberStr")
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_CallNumberStr,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_LedgerID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal CallNumber As Integer, ByVal CustomerID As Integer, ByVal CustomerName As String, ByVal Street As String, ByVal Area As String, ByVal Place As String, ByVal Pincode As String, ByVal _Date As Date, ByVal Complaint As String, ByVal CallReceivedBy As String, ByVal CallType As String, ByVal IsMaterialRecd As Boolean, ByVal CompID As Integer, ByVal Year As String, ByVal ReportID As Integer, ByVal ServiceEngineer As String, ByVal EmpID As Integer, ByVal CallNumberStr As String, ByVal LedgerID As Integer) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(CallNumber,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(CustomerID,Integer)
            If (CustomerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CustomerName")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(CustomerName,String)
            End If
            If (Street Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Street")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Street,String)
            End If
            If (Area Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Area")
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Area,String)
            End If
            If (Place Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Place")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Place,String)
            End If
            If (Pincode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Pincode")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Pincode,String)
            End If
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(_Date,Date)
            If (Complaint Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Complaint")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Complaint,String)
            End If
            If (CallReceivedBy Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CallReceivedBy")
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(CallReceivedBy,String)
            End If
            If (CallType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CallType")
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(CallType,String)
            End If
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(IsMaterialRecd,Boolean)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Year,String)
            End If
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(ReportID,Integer)
            If (ServiceEngineer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ServiceEngineer")
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(ServiceEngineer,String)
            End If
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(EmpID,Integer)
            If (CallNumberStr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CallNumberStr")
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(CallNumberStr,String)
            End If
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(LedgerID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal CallNumber As Integer, ByVal CustomerID As Integer, ByVal CustomerName As String, ByVal Street As String, ByVal Area As String, ByVal Place As String, ByVal Pincode As String, ByVal _Date As Date, ByVal Complaint As String, ByVal CallReceivedBy As String, ByVal CallType As String, ByVal IsMaterialRecd As Boolean, ByVal CompID As Integer, ByVal Year As String, ByVal ReportID As Integer, ByVal ServiceEngineer As String, ByVal EmpID As Integer, ByVal CallNumberStr As String, ByVal LedgerID As Integer, ByVal Original_CallID As Integer, ByVal Original_CallNumber As Integer, ByVal Original_CustomerID As Integer, ByVal Original_CustomerName As String, ByVal Original_Street As String, ByVal Original_Area As String, ByVal Original_Place As String, ByVal Original_Pincode As String, ByVal Original_Date As Date, ByVal Original_CallReceivedBy As String, ByVal Original_IsMaterialRecd As Boolean, ByVal Original_CompID As Integer, ByVal Original_Year As String, ByVal Original_ReportID As Integer, ByVal Original_ServiceEngineer As String, ByVal Original_EmpID As Integer, ByVal Original_CallNumberStr As String, ByVal Original_LedgerID As Integer, ByVal CallID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(CallNumber,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(CustomerID,Integer)
            If (CustomerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CustomerName")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(CustomerName,String)
            End If
            If (Street Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Street")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Street,String)
            End If
            If (Area Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Area")
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Area,String)
            End If
            If (Place Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Place")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Place,String)
            End If
            If (Pincode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Pincode")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Pincode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(_Date,Date)
            If (Complaint Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Complaint")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Complaint,String)
            End If
            If (CallReceivedBy Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CallReceivedBy")
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(CallReceivedBy,String)
            End If
            If (CallType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CallType")
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(CallType,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(IsMaterialRecd,Boolean)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Year,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(ReportID,Integer)
            If (ServiceEngineer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ServiceEngineer")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(ServiceEngineer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(EmpID,Integer)
            If (CallNumberStr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CallNumberStr")
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(CallNumberStr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(LedgerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_CallID,Integer)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_CallNumber,Integer)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_CustomerID,Integer)
            If (Original_CustomerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CustomerName")
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_CustomerName,String)
            End If
            If (Original_Street Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Street")
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_Street,String)
            End If
            If (Original_Area Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Area")
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_Area,String)
            End If
            If (Original_Place Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Place")
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_Place,String)
            End If
            If (Original_Pincode Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Pincode")
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_Pincode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_Date,Date)
            If (Original_CallReceivedBy Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CallReceivedBy")
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_CallReceivedBy,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_IsMaterialRecd,Boolean)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_CompID,Integer)
            If (Original_Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Year")
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_Year,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_ReportID,Integer)
            If (Original_ServiceEngineer Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_ServiceEngineer")
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_ServiceEngineer,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_EmpID,Integer)
            If (Original_CallNumberStr Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_CallNumberStr")
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_CallNumberStr,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_LedgerID,Integer)
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(CallID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
