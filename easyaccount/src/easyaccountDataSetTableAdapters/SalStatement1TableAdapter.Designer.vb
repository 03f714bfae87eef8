Namespace easyaccountDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class SalStatement1TableAdapter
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
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "SalStatement1"
            tableMapping.ColumnMappings.Add("PayID", "PayID")
            tableMapping.ColumnMappings.Add("Date", "Date")
            tableMapping.ColumnMappings.Add("Year", "Year")
            tableMapping.ColumnMappings.Add("CompID", "CompID")
            tableMapping.ColumnMappings.Add("EmpName", "EmpName")
            tableMapping.ColumnMappings.Add("EmpID", "EmpID")
            tableMapping.ColumnMappings.Add("Designation", "Designation")
            tableMapping.ColumnMappings.Add("PresentDays", "PresentDays")
            tableMapping.ColumnMappings.Add("WeekOffs", "WeekOffs")
            tableMapping.ColumnMappings.Add("LveReserve", "LveReserve")
            tableMapping.ColumnMappings.Add("LveDays", "LveDays")
            tableMapping.ColumnMappings.Add("LOP", "LOP")
            tableMapping.ColumnMappings.Add("SalaryDays", "SalaryDays")
            tableMapping.ColumnMappings.Add("Basic", "Basic")
            tableMapping.ColumnMappings.Add("DA", "DA")
            tableMapping.ColumnMappings.Add("HRA", "HRA")
            tableMapping.ColumnMappings.Add("TotSalary", "TotSalary")
            tableMapping.ColumnMappings.Add("GrossSalary", "GrossSalary")
            tableMapping.ColumnMappings.Add("LessDebit", "LessDebit")
            tableMapping.ColumnMappings.Add("LessDeposit", "LessDeposit")
            tableMapping.ColumnMappings.Add("EPF", "EPF")
            tableMapping.ColumnMappings.Add("ESI", "ESI")
            tableMapping.ColumnMappings.Add("OtherDed", "OtherDed")
            tableMapping.ColumnMappings.Add("NetSalary", "NetSalary")
            tableMapping.ColumnMappings.Add("ReserveCleared", "ReserveCleared")
            tableMapping.ColumnMappings.Add("LSS", "LSS")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[SalStatement1] WHERE (([PayID] = @Original_PayID) AND ([Date]"& _ 
                " = @Original_Date) AND ([Year] = @Original_Year) AND ([CompID] = @Original_CompI"& _ 
                "D) AND ([EmpName] = @Original_EmpName) AND ([EmpID] = @Original_EmpID) AND ([Desi"& _ 
                "gnation] = @Original_Designation) AND ([PresentDays] = @Original_PresentDays) AN"& _ 
                "D ([WeekOffs] = @Original_WeekOffs) AND ([LveReserve] = @Original_LveReserve) AN"& _ 
                "D ([LveDays] = @Original_LveDays) AND ([LOP] = @Original_LOP) AND ([SalaryDays] "& _ 
                "= @Original_SalaryDays) AND ([Basic] = @Original_Basic) AND ([DA] = @Original_DA"& _ 
                ") AND ([HRA] = @Original_HRA) AND ([TotSalary] = @Original_TotSalary) AND ([Gross"& _ 
                "Salary] = @Original_GrossSalary) AND ([LessDebit] = @Original_LessDebit) AND ([L"& _ 
                "essDeposit] = @Original_LessDeposit) AND ([EPF] = @Original_EPF) AND ([ESI] = @Or"& _ 
                "iginal_ESI) AND ([OtherDed] = @Original_OtherDed) AND ([NetSalary] = @Original_N"& _ 
                "etSalary) AND ([ReserveCleared] = @Original_ReserveCleared) AND ([LSS] = @Origin"& _ 
                "al_LSS))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PayID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PayID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Date", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Year", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CompID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EmpName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EmpName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EmpID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EmpID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Designation", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Designation", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PresentDays", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "PresentDays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WeekOffs", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "WeekOffs", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LveReserve", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LveReserve", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LveDays", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LveDays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LOP", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "LOP", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SalaryDays", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "SalaryDays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Basic", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "Basic", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DA", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "DA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HRA", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "HRA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TotSalary", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "TotSalary", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GrossSalary", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "GrossSalary", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LessDebit", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LessDebit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LessDeposit", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LessDeposit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EPF", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "EPF", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ESI", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "ESI", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OtherDed", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "OtherDed", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NetSalary", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "NetSalary", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReserveCleared", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReserveCleared", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LSS", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LSS", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[SalStatement1] ([Date], [Year], [CompID], [EmpName], [EmpID], "& _ 
                "[Designation], [PresentDays], [WeekOffs], [LveReserve], [LveDays], [LOP], [Salary"& _ 
                "Days], [Basic], [DA], [HRA], [TotSalary], [GrossSalary], [LessDebit], [LessDeposi"& _ 
                "t], [EPF], [ESI], [OtherDed], [NetSalary], [ReserveCleared], [LSS]) VALUES (@Date"& _ 
                ", @Year, @CompID, @EmpName, @EmpID, @Designation, @PresentDays, @WeekOffs, @LveRe"& _ 
                "serve, @LveDays, @LOP, @SalaryDays, @Basic, @DA, @HRA, @TotSalary, @GrossSalary,"& _ 
                " @LessDebit, @LessDeposit, @EPF, @ESI, @OtherDed, @NetSalary, @ReserveCleared, @L"& _ 
                "SS);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT PayID, Date, Year, Comp"& _ 
                "ID, EmpName, EmpID, Designation, PresentDays, WeekOffs, LveReserve, LveDays, LOP,"& _ 
                " SalaryDays, Basic, DA, HRA, TotSalary, GrossSalary, LessDebit, LessDeposit, EPF"& _ 
                ", ESI, OtherDed, NetSalary, ReserveCleared, LSS FROM SalStatement1 WHERE (PayID ="& _ 
                " SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Date", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Year", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EmpName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EmpName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EmpID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EmpID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Designation", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Designation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PresentDays", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "PresentDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WeekOffs", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "WeekOffs", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LveReserve", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LveReserve", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LveDays", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LveDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LOP", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "LOP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SalaryDays", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "SalaryDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Basic", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "Basic", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DA", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "DA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HRA", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "HRA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TotSalary", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "TotSalary", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GrossSalary", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "GrossSalary", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LessDebit", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LessDebit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LessDeposit", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LessDeposit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPF", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "EPF", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ESI", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "ESI", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OtherDed", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "OtherDed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NetSalary", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "NetSalary", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReserveCleared", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReserveCleared", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LSS", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LSS", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[SalStatement1] SET [Date] = @Date, [Year] = @Year, [CompID] = @Com"& _ 
                "pID, [EmpName] = @EmpName, [EmpID] = @EmpID, [Designation] = @Designation, [Prese"& _ 
                "ntDays] = @PresentDays, [WeekOffs] = @WeekOffs, [LveReserve] = @LveReserve, [LveD"& _ 
                "ays] = @LveDays, [LOP] = @LOP, [SalaryDays] = @SalaryDays, [Basic] = @Basic, [DA]"& _ 
                " = @DA, [HRA] = @HRA, [TotSalary] = @TotSalary, [GrossSalary] = @GrossSalary, [Le"& _ 
                "ssDebit] = @LessDebit, [LessDeposit] = @LessDeposit, [EPF] = @EPF, [ESI] = @ESI, "& _ 
                "[OtherDed] = @OtherDed, [NetSalary] = @NetSalary, [ReserveCleared] = @ReserveClea"& _ 
                "red, [LSS] = @LSS WHERE (([PayID] = @Original_PayID) AND ([Date] = @Original_Date"& _ 
                ") AND ([Year] = @Original_Year) AND ([CompID] = @Original_CompID) AND ([EmpName] "& _ 
                "= @Original_EmpName) AND ([EmpID] = @Original_EmpID) AND ([Designation] = @Origin"& _ 
                "al_Designation) AND ([PresentDays] = @Original_PresentDays) AND ([WeekOffs] = @Or"& _ 
                "iginal_WeekOffs) AND ([LveReserve] = @Original_LveReserve) AND ([LveDays] = @Orig"& _ 
                "inal_LveDays) AND ([LOP] = @Original_LOP) AND ([SalaryDays] = @Original_SalaryDay"& _ 
                "s) AND ([Basic] = @Original_Basic) AND ([DA] = @Original_DA) AND ([HRA] = @Origina"& _ 
                "l_HRA) AND ([TotSalary] = @Original_TotSalary) AND ([GrossSalary] = @Original_Gro"& _ 
                "ssSalary) AND ([LessDebit] = @Original_LessDebit) AND ([LessDeposit] = @Original_"& _ 
                "LessDeposit) AND ([EPF] = @Original_EPF) AND ([ESI] = @Original_ESI) AND ([OtherD"& _ 
                "ed] = @Original_OtherDed) AND ([NetSalary] = @Original_NetSalary) AND ([ReserveClea"& _ 
                "red] = @Original_ReserveCleared) AND ([LSS] = @Original_LSS));"& _ 
                ""&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT PayID, Date, Year, CompID, E"& _ 
                "mpName, EmpID, Designation, PresentDays, WeekOffs, LveReserve, LveDays, LOP, Sala"& _ 
                "ryDays, Basic, DA, HRA, TotSalary, GrossSalary, LessDebit, LessDeposit, EPF, ESI,"& _ 
                " OtherDed, NetSalary, ReserveCleared, LSS FROM SalStatement1 WHERE (PayID = @PayI"& _ 
                "D)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Date", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Year", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EmpName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EmpName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EmpID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EmpID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Designation", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Designation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PresentDays", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "PresentDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@WeekOffs", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "WeekOffs", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LveReserve", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LveReserve", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LveDays", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LveDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LOP", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "LOP", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SalaryDays", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "SalaryDays", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Basic", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "Basic", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DA", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "DA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@HRA", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "HRA", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TotSalary", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "TotSalary", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GrossSalary", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "GrossSalary", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LessDebit", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LessDebit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LessDeposit", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LessDeposit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EPF", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "EPF", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ESI", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "ESI", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@OtherDed", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "OtherDed", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NetSalary", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "NetSalary", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReserveCleared", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReserveCleared", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LSS", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LSS", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PayID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PayID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Date", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Year", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CompID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EmpName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EmpName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EmpID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "EmpID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Designation", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Designation", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PresentDays", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "PresentDays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_WeekOffs", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "WeekOffs", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LveReserve", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LveReserve", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LveDays", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LveDays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LOP", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "LOP", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SalaryDays", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "SalaryDays", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Basic", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "Basic", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DA", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "DA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_HRA", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "HRA", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TotSalary", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "TotSalary", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_GrossSalary", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "GrossSalary", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LessDebit", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LessDebit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LessDeposit", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LessDeposit", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EPF", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "EPF", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ESI", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "ESI", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_OtherDed", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "OtherDed", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_NetSalary", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "NetSalary", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReserveCleared", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReserveCleared", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LSS", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 2, "LSS", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PayID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "PayID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection
            Me._connection.ConnectionString = My.MySettings.Default.easyaccountConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT PayID, Date, Year, CompID, EmpName, EmpID, Designation, PresentDays, WeekO"& _ 
                "ffs, LveReserve, LveDays, LOP, SalaryDays, Basic, DA, HRA, TotSalary, GrossSalar"& _ 
                "y, LessDebit, LessDeposit, EPF, ESI, OtherDed, NetSalary, ReserveCleared, LSS FRO"& _ 
                "M dbo.SalStatement1"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As easyaccountDataSet.SalStatement1DataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As easyaccountDataSet.SalStatement1DataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As easyaccountDataSet.SalStatement1DataTable = New easyaccountDataSet.SalStatement1DataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As easyaccountDataSet.SalStatement1DataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As easyaccountDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "SalStatement1")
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
        Public Overloads Overridable Function Delete(ByVal Original_PayID As Integer, ByVal Original_Date As Date, ByVal Original_Year As String, ByVal Original_CompID As Integer, ByVal Original_EmpName As String, ByVal Original_EmpID As Integer, ByVal Original_Designation As String, ByVal Original_PresentDays As Decimal, ByVal Original_WeekOffs As Decimal, ByVal Original_LveReserve As Decimal, ByVal Original_LveDays As Decimal, ByVal Original_LOP As Decimal, ByVal Original_SalaryDays As Decimal, ByVal Original_Basic As Decimal, ByVal Original_DA As Decimal, ByVal Original_HRA As Decimal, ByVal Original_TotSalary As Decimal, ByVal Original_GrossSalary As Decimal, ByVal Original_LessDebit As Decimal, ByVal Original_LessDeposit As Decimal, ByVal Original_EPF As Decimal, ByVal Original_ESI As Decimal, ByVal Original_OtherDed As Decimal, ByVal Original_NetSalary As Decimal, ByVal Original_ReserveCleared As Boolean, ByVal Original_LSS As Decimal) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_PayID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Date,Date)
            If (Original_Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Year")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Year,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_CompID,Integer)
            If (Original_EmpName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_EmpName")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_EmpName,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_EmpID,Integer)
            If (Original_Designation Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Designation")
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Designation,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_PresentDays,Decimal)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_WeekOffs,Decimal)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_LveReserve,Decimal)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_LveDays,Decimal)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_LOP,Decimal)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_SalaryDays,Decimal)
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_Basic,Decimal)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_DA,Decimal)
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_HRA,Decimal)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_TotSalary,Decimal)
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_GrossSalary,Decimal)
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(Original_LessDebit,Decimal)
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_LessDeposit,Decimal)
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_EPF,Decimal)
            Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_ESI,Decimal)
            Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_OtherDed,Decimal)
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_NetSalary,Decimal)
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(Original_ReserveCleared,Boolean)
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_LSS,Decimal)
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
        Public Overloads Overridable Function Insert(ByVal _Date As Date, ByVal Year As String, ByVal CompID As Integer, ByVal EmpName As String, ByVal EmpID As Integer, ByVal Designation As String, ByVal PresentDays As Decimal, ByVal WeekOffs As Decimal, ByVal LveReserve As Decimal, ByVal LveDays As Decimal, ByVal LOP As Decimal, ByVal SalaryDays As Decimal, ByVal Basic As Decimal, ByVal DA As Decimal, ByVal HRA As Decimal, ByVal TotSalary As Decimal, ByVal GrossSalary As Decimal, ByVal LessDebit As Decimal, ByVal LessDeposit As Decimal, ByVal EPF As Decimal, ByVal ESI As Decimal, ByVal OtherDed As Decimal, ByVal NetSalary As Decimal, ByVal ReserveCleared As Boolean, ByVal LSS As Decimal) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(_Date,Date)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Year,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(CompID,Integer)
            If (EmpName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("EmpName")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(EmpName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(EmpID,Integer)
            If (Designation Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Designation")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Designation,String)
            End If
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(PresentDays,Decimal)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(WeekOffs,Decimal)
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(LveReserve,Decimal)
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(LveDays,Decimal)
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(LOP,Decimal)
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(SalaryDays,Decimal)
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(Basic,Decimal)
            Me.Adapter.InsertCommand.Parameters(13).Value = CType(DA,Decimal)
            Me.Adapter.InsertCommand.Parameters(14).Value = CType(HRA,Decimal)
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(TotSalary,Decimal)
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(GrossSalary,Decimal)
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(LessDebit,Decimal)
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(LessDeposit,Decimal)
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(EPF,Decimal)
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(ESI,Decimal)
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(OtherDed,Decimal)
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(NetSalary,Decimal)
            Me.Adapter.InsertCommand.Parameters(23).Value = CType(ReserveCleared,Boolean)
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(LSS,Decimal)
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
        Public Overloads Overridable Function Update(ByVal _Date As Date, ByVal Year As String, ByVal CompID As Integer, ByVal EmpName As String, ByVal EmpID As Integer, ByVal Designation As String, ByVal PresentDays As Decimal, ByVal WeekOffs As Decimal, ByVal LveReserve As Decimal, ByVal LveDays As Decimal, ByVal LOP As Decimal, ByVal SalaryDays As Decimal, ByVal Basic As Decimal, ByVal DA As Decimal, ByVal HRA As Decimal, ByVal TotSalary As Decimal, ByVal GrossSalary As Decimal, ByVal LessDebit As Decimal, ByVal LessDeposit As Decimal, ByVal EPF As Decimal, ByVal ESI As Decimal, ByVal OtherDed As Decimal, ByVal NetSalary As Decimal, ByVal ReserveCleared As Boolean, ByVal LSS As Decimal, ByVal Original_PayID As Integer, ByVal Original_Date As Date, ByVal Original_Year As String, ByVal Original_CompID As Integer, ByVal Original_EmpName As String, ByVal Original_EmpID As Integer, ByVal Original_Designation As String, ByVal Original_PresentDays As Decimal, ByVal Original_WeekOffs As Decimal, ByVal Original_LveReserve As Decimal, ByVal Original_LveDays As Decimal, ByVal Original_LOP As Decimal, ByVal Original_SalaryDays As Decimal, ByVal Original_Basic As Decimal, ByVal Original_DA As Decimal, ByVal Original_HRA As Decimal, ByVal Original_TotSalary As Decimal, ByVal Original_GrossSalary As Decimal, ByVal Original_LessDebit As Decimal, ByVal Original_LessDeposit As Decimal, ByVal Original_EPF As Decimal, ByVal Original_ESI As Decimal, ByVal Original_OtherDed As Decimal, ByVal Original_NetSalary As Decimal, ByVal Original_ReserveCleared As Boolean, ByVal Original_LSS As Decimal, ByVal PayID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(_Date,Date)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Year,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(CompID,Integer)
            If (EmpName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("EmpName")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(EmpName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(EmpID,Integer)
            If (Designation Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Designation")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Designation,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(PresentDays,Decimal)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(WeekOffs,Decimal)
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(LveReserve,Decimal)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(LveDays,Decimal)
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(LOP,Decimal)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(SalaryDays,Decimal)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Basic,Decimal)
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(DA,Decimal)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(HRA,Decimal)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(TotSalary,Decimal)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(GrossSalary,Decimal)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(LessDebit,Decimal)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(LessDeposit,Decimal)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(EPF,Decimal)
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(ESI,Decimal)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(OtherDed,Decimal)
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(NetSalary,Decimal)
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(ReserveCleared,Boolean)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(LSS,Decimal)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_PayID,Integer)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_Date,Date)
            If (Original_Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Year")
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_Year,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Original_CompID,Integer)
            If (Original_EmpName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_EmpName")
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_EmpName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_EmpID,Integer)
            If (Original_Designation Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Designation")
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_Designation,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Original_PresentDays,Decimal)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_WeekOffs,Decimal)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_LveReserve,Decimal)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_LveDays,Decimal)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Original_LOP,Decimal)
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_SalaryDays,Decimal)
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_Basic,Decimal)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_DA,Decimal)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_HRA,Decimal)
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_TotSalary,Decimal)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_GrossSalary,Decimal)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_LessDebit,Decimal)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_LessDeposit,Decimal)
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_EPF,Decimal)
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_ESI,Decimal)
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_OtherDed,Decimal)
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_NetSalary,Decimal)
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_ReserveCleared,Boolean)
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_LSS,Decimal)
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(PayID,Integer)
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
