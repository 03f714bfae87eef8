' Reads and writes rows of the TDSPayeeList SQL Server table for the typed TDSPayeeListDataTable.
' One SqlConnection, one SqlDataAdapter and a one-element select command array are each built
' lazily on first use. Every public method shares them, and the connection string comes from the
' application settings. Fill and GetData run the single SELECT. The table- and row-based Update
' overloads pass changed rows to the adapter, which picks its insert, update or delete command for
' each row. The value-based Insert, Update and Delete set those same commands' parameters by
' position and run them directly. The delete and update commands match every column's original
' value, so a row changed in the database since it was loaded is left untouched.
Namespace easyaccountDataSetTableAdapters
    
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
    Public Class TDSPayeeListTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Built on first read of Adapter by InitAdapter. It holds the table mapping and the
        ''' insert, update and delete commands that both the row-based and the value-based methods
        ''' use.
        ''' </summary>
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Built on first read of Connection by InitConnection, or replaced through the Connection
        ''' setter. Every command this class creates is bound to this one instance.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Holds the select command at index 0. It is created by InitCommandCollection on first
        ''' read of CommandCollection, and Fill and GetData install it as the adapter's
        ''' SelectCommand.
        ''' </summary>
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' When True, Fill empties the target table before loading, so the table ends up with only
        ''' the rows just read.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' Fill clears the target table by default. A caller must set ClearBeforeFill to False
            ' to append to or merge with rows already present.
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' Lazy creation means the SQL text and parameter lists are built only once per
                ' instance. Later calls reuse the same command objects, including any parameter
                ' values left over from the previous call.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                ' When no connection has been assigned, a new one is created from the stored
                ' connection string. It is not opened here: the methods that run commands open it
                ' themselves when needed.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' The field is stored before Adapter is read. If that read triggers InitAdapter,
                ' the new commands are bound to this connection through the Connection getter
                ' rather than to a default one.
                Me._connection = value
                ' Each adapter command is rebound separately so the value-based Insert, Update and
                ' Delete, which reach the connection through their own command, all use the new
                ' connection.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' The select commands are rebound as well. Reading CommandCollection here creates
                ' them first if needed, so Fill and GetData also run on the assigned connection.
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
                ' The array is built once; replacing the connection afterwards goes through the
                ' Connection setter, which rebinds the commands already in it.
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
            ' The adapter is created without a SelectCommand. Fill and GetData assign one just
            ' before loading, and Update never needs one.
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter
            ' The adapter names its unnamed result set "Table". This mapping sends that set's
            ' columns, by the same names, into the dataset table TDSPayeeList.
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "TDSPayeeList"
            tableMapping.ColumnMappings.Add("TDSID", "TDSID")
            tableMapping.ColumnMappings.Add("PayeeID", "PayeeID")
            tableMapping.ColumnMappings.Add("PayeeCat", "PayeeCat")
            tableMapping.ColumnMappings.Add("ThresholdLimitFrom", "ThresholdLimitFrom")
            tableMapping.ColumnMappings.Add("LimitTo", "LimitTo")
            tableMapping.ColumnMappings.Add("TDS", "TDS")
            tableMapping.ColumnMappings.Add("Surcharge", "Surcharge")
            tableMapping.ColumnMappings.Add("EduCess", "EduCess")
            tableMapping.ColumnMappings.Add("SHECess", "SHECess")
            tableMapping.ColumnMappings.Add("TDSCat", "TDSCat")
            tableMapping.ColumnMappings.Add("Salary", "Salary")
            ' With the mapping registered, Adapter.Fill on a TDSPayeeListDataTable and
            ' Adapter.Update on the dataset both resolve to the right table and columns.
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' Deletes only a row whose every column still equals the value originally loaded. If
            ' any column has changed in the database meanwhile, no row matches and zero rows are
            ' affected, which the adapter's Update reports as a concurrency failure.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [TDSPayeeList] WHERE (([TDSID] = @Original_TDSID) AND ([PayeeID] = @"& _ 
                "Original_PayeeID) AND ([PayeeCat] = @Original_PayeeCat) AND ([ThresholdLimitFro"& _ 
                "m] = @Original_ThresholdLimitFrom) AND ([LimitTo] = @Original_LimitTo) AND ([TDS"& _ 
                "] = @Original_TDS) AND ([Surcharge] = @Original_Surcharge) AND ([EduCess] = @Ori"& _ 
                "ginal_EduCess) AND ([SHECess] = @Original_SHECess) AND ([TDSCat] = @Original_TDS"& _ 
                "Cat) AND ([Salary] = @Original_Salary))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' Each delete parameter reads the Original version of its column, so a row edited and
            ' then deleted in memory is matched by the values it was loaded with. The positions
            ' here, 0 to 10, are the indexes the value-based Delete writes to.
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TDSID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TDSID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PayeeID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PayeeID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PayeeCat", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PayeeCat", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ThresholdLimitFrom", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ThresholdLimitFrom", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LimitTo", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LimitTo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TDS", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "TDS", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Surcharge", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "Surcharge", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EduCess", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "EduCess", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SHECess", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "SHECess", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TDSCat", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TDSCat", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Salary", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Salary", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Used by the adapter for rows in the Added state and by the value-based Insert.
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' PayeeID is not in the column list, so the database supplies it. The trailing SELECT
            ' reads the new row back by SCOPE_IDENTITY(). Because a command's UpdatedRowSource
            ' defaults to Both, the adapter copies that returned row, including the new PayeeID,
            ' into the DataRow it just inserted.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [TDSPayeeList] ([TDSID], [PayeeCat], [ThresholdLimitFrom], [LimitTo],"& _ 
                " [TDS], [Surcharge], [EduCess], [SHECess], [TDSCat], [Salary]) VALUES (@TDSID, @"& _ 
                "PayeeCat, @ThresholdLimitFrom, @LimitTo, @TDS, @Surcharge, @EduCess, @SHECess, @"& _ 
                "TDSCat, @Salary);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT TDSID, PayeeID, PayeeCat, ThresholdLimitFrom, Limit"& _ 
                "To, TDS, Surcharge, EduCess, SHECess, TDSCat, Salary FROM TDSPayeeList WHERE (Pa"& _ 
                "yeeID = SCOPE_IDENTITY()) ORDER BY PayeeCat"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Insert parameters read the Current version of each column. Their order, 0 to 9, is
            ' the order the value-based Insert fills them by index.
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TDSID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TDSID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PayeeCat", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PayeeCat", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ThresholdLimitFrom", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ThresholdLimitFrom", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LimitTo", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LimitTo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TDS", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "TDS", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Surcharge", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "Surcharge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EduCess", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "EduCess", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SHECess", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "SHECess", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TDSCat", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TDSCat", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Salary", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Salary", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Used by the adapter for rows in the Modified state and by the value-based Update.
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' The SET list writes the current values, while the WHERE clause requires all eleven
            ' original values to still match. The trailing SELECT, keyed on @PayeeID, sends the
            ' stored row back so the adapter can refresh the DataRow after the write.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [TDSPayeeList] SET [TDSID] = @TDSID, [PayeeCat] = @PayeeCat, [ThresholdLim"& _ 
                "itFrom] = @ThresholdLimitFrom, [LimitTo] = @LimitTo, [TDS] = @TDS, [Surcharge] ="& _ 
                " @Surcharge, [EduCess] = @EduCess, [SHECess] = @SHECess, [TDSCat] = @TDSCat, [Sa"& _ 
                "lary] = @Salary WHERE (([TDSID] = @Original_TDSID) AND ([PayeeID] = @Original_Pa"& _ 
                "yeeID) AND ([PayeeCat] = @Original_PayeeCat) AND ([ThresholdLimitFrom] = @Origin"& _ 
                "al_ThresholdLimitFrom) AND ([LimitTo] = @Original_LimitTo) AND ([TDS] = @Origina"& _ 
                "l_TDS) AND ([Surcharge] = @Original_Surcharge) AND ([EduCess] = @Original_EduCes"& _ 
                "s) AND ([SHECess] = @Original_SHECess) AND ([TDSCat] = @Original_TDSCat) AND ([S"& _ 
                "alary] = @Original_Salary));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT TDSID, PayeeID, PayeeCat, ThresholdLimitFrom, L"& _ 
                "imitTo, TDS, Surcharge, EduCess, SHECess, TDSCat, Salary FROM TDSPayeeList WHERE"& _ 
                " (PayeeID = @PayeeID) ORDER BY PayeeCat"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TDSID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TDSID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PayeeCat", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PayeeCat", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ThresholdLimitFrom", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ThresholdLimitFrom", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LimitTo", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LimitTo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TDS", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "TDS", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Surcharge", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "Surcharge", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@EduCess", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "EduCess", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SHECess", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "SHECess", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TDSCat", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TDSCat", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Salary", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Salary", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Indexes 10 to 20 hold the Original-version values tested in the WHERE clause, after
            ' the ten Current-version values at indexes 0 to 9 used by SET.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TDSID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TDSID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PayeeID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PayeeID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_PayeeCat", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "PayeeCat", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ThresholdLimitFrom", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ThresholdLimitFrom", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_LimitTo", Global.System.Data.SqlDbType.Money, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LimitTo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TDS", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "TDS", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Surcharge", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "Surcharge", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_EduCess", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "EduCess", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SHECess", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 0, "SHECess", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TDSCat", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TDSCat", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Salary", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Salary", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            ' Index 21 is only used by the refresh SELECT. It carries the row's current PayeeID,
            ' which the SET list never changes.
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PayeeID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "PayeeID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            ' The connection is created closed. Commands that run through the adapter open and
            ' close it themselves, and the value-based methods below open it only when it is not
            ' already open.
            Me._connection = New Global.System.Data.SqlClient.SqlConnection
            ' The connection string comes from the application's settings, so every instance
            ' created without an explicit Connection points at the same database.
            Me._connection.ConnectionString = My.MySettings.Default.easyaccountConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            ' The array has a single element, so CommandCollection(0) is the only query this
            ' adapter offers.
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(0).Connection = Me.Connection
            ' Returns every column of every row, sorted by PayeeCat, so a filled table lists
            ' payees in PayeeCat order.
            Me._commandCollection(0).CommandText = "SELECT TDSID, PayeeID, PayeeCat, ThresholdLimitFrom, LimitTo, TDS, Surcharge, Edu"& _ 
                "Cess, SHECess, TDSCat, Salary FROM TDSPayeeList ORDER BY PayeeCat"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As easyaccountDataSet.TDSPayeeListDataTable) As Integer
            ' The SelectCommand is set on every call rather than once, so the adapter always runs
            ' query 0 even if its SelectCommand was changed between calls.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' If ClearBeforeFill is False, loaded rows are added to those already in the table.
            ' Rows whose primary key matches an existing row are merged into it instead of
            ' duplicated.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' Returns the number of rows the adapter added or refreshed from the query. For
            ' example, a table of 12 payees returns 12, and an empty table returns 0.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As easyaccountDataSet.TDSPayeeListDataTable
            ' GetData uses the same query as Fill but always into a fresh table, so
            ' ClearBeforeFill has no effect here.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' A new table is created on every call, so each call returns an independent snapshot
            ' that callers can change without affecting other results.
            Dim dataTable As easyaccountDataSet.TDSPayeeListDataTable = New easyaccountDataSet.TDSPayeeListDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As easyaccountDataSet.TDSPayeeListDataTable) As Integer
            ' The adapter walks the table's changed rows and runs the insert, update or delete
            ' command according to each row's RowState. It returns how many rows it saved;
            ' unchanged rows are skipped. A delete or update that affects zero rows makes the
            ' adapter throw a concurrency exception instead of silently skipping the row.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As easyaccountDataSet) As Integer
            ' Saves only the TDSPayeeList table of the given dataset. Changes in any other table
            ' of the same dataset are left pending.
            Return Me.Adapter.Update(dataSet, "TDSPayeeList")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' Wraps the single row in a one-element array so it goes through the same adapter path
            ' as the array overload. The result is 1 when the row was saved and 0 when it was
            ' unchanged.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' Rows are saved in array order, and each one is dispatched on its own RowState just
            ' as in the table overloads.
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_TDSID As Integer, ByVal Original_PayeeID As Integer, ByVal Original_PayeeCat As String, ByVal Original_ThresholdLimitFrom As Decimal, ByVal Original_LimitTo As Decimal, ByVal Original_TDS As Decimal, ByVal Original_Surcharge As Decimal, ByVal Original_EduCess As Decimal, ByVal Original_SHECess As Decimal, ByVal Original_TDSCat As String, ByVal Original_Salary As Boolean) As Integer
            ' Values go into the delete command by position, so the order here must match the
            ' order in which InitAdapter added the parameters.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_TDSID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_PayeeID,Integer)
            ' The two string columns refuse Nothing and throw before the command runs. Parameters
            ' set earlier in this call keep their new values on the shared command.
            If (Original_PayeeCat Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PayeeCat")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_PayeeCat,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_ThresholdLimitFrom,Decimal)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_LimitTo,Decimal)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_TDS,Decimal)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Surcharge,Decimal)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_EduCess,Decimal)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_SHECess,Decimal)
            If (Original_TDSCat Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_TDSCat")
            Else
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_TDSCat,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_Salary,Boolean)
            ' The state is recorded before opening, so the Finally block can tell whether this
            ' method or the caller opened the connection.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            ' Checks the Open flag with a bitwise And rather than plain equality. The connection
            ' is opened only when that flag is absent, so a connection the caller already opened
            ' is reused as is.
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                ' Returns the count of rows the DELETE removed. This is 0 when no row matches all
                ' eleven original values, and can be more than 1 if several identical rows exist.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closes only a connection that was closed on entry. If a caller opened it to run
                ' several commands in a row, it stays open for the caller to close, even when the
                ' command throws.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal TDSID As Integer, ByVal PayeeCat As String, ByVal ThresholdLimitFrom As Decimal, ByVal LimitTo As Decimal, ByVal TDS As Decimal, ByVal Surcharge As Decimal, ByVal EduCess As Decimal, ByVal SHECess As Decimal, ByVal TDSCat As String, ByVal Salary As Boolean) As Integer
            ' The ten values are written to parameters 0 to 9 in the column order of the INSERT
            ' statement. PayeeID is not taken because the database assigns it.
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(TDSID,Integer)
            ' PayeeCat and TDSCat must not be Nothing. Passing Nothing throws
            ' ArgumentNullException before the connection is touched.
            If (PayeeCat Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PayeeCat")
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(PayeeCat,String)
            End If
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(ThresholdLimitFrom,Decimal)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(LimitTo,Decimal)
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(TDS,Decimal)
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(Surcharge,Decimal)
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(EduCess,Decimal)
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(SHECess,Decimal)
            If (TDSCat Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TDSCat")
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(TDSCat,String)
            End If
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(Salary,Boolean)
            ' Uses the same open-only-if-needed pattern as Delete, so several inserts can share
            ' one connection that the caller opened beforehand.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                ' Returns the row count of the INSERT, normally 1. The trailing SELECT's result is
                ' discarded, so the new PayeeID is not returned to the caller.
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' The connection is left as the caller had it: closed again if it was closed on
                ' entry, open if the caller had opened it.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal TDSID As Integer, ByVal PayeeCat As String, ByVal ThresholdLimitFrom As Decimal, ByVal LimitTo As Decimal, ByVal TDS As Decimal, ByVal Surcharge As Decimal, ByVal EduCess As Decimal, ByVal SHECess As Decimal, ByVal TDSCat As String, ByVal Salary As Boolean, ByVal Original_TDSID As Integer, ByVal Original_PayeeID As Integer, ByVal Original_PayeeCat As String, ByVal Original_ThresholdLimitFrom As Decimal, ByVal Original_LimitTo As Decimal, ByVal Original_TDS As Decimal, ByVal Original_Surcharge As Decimal, ByVal Original_EduCess As Decimal, ByVal Original_SHECess As Decimal, ByVal Original_TDSCat As String, ByVal Original_Salary As Boolean, ByVal PayeeID As Integer) As Integer
            ' Parameters 0 to 9 take the new values, in the order of the SET list.
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(TDSID,Integer)
            If (PayeeCat Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PayeeCat")
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(PayeeCat,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(ThresholdLimitFrom,Decimal)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(LimitTo,Decimal)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(TDS,Decimal)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Surcharge,Decimal)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(EduCess,Decimal)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(SHECess,Decimal)
            If (TDSCat Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TDSCat")
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(TDSCat,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Salary,Boolean)
            ' Parameters 10 to 20 take the values the caller expects the row to still hold. If any
            ' of them differs from the stored row, nothing is updated and the method returns 0.
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_TDSID,Integer)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_PayeeID,Integer)
            If (Original_PayeeCat Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_PayeeCat")
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_PayeeCat,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_ThresholdLimitFrom,Decimal)
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_LimitTo,Decimal)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_TDS,Decimal)
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_Surcharge,Decimal)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_EduCess,Decimal)
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_SHECess,Decimal)
            If (Original_TDSCat Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_TDSCat")
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_TDSCat,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_Salary,Boolean)
            ' PayeeID only feeds the refresh SELECT. The caller normally passes the same value as
            ' Original_PayeeID, since the SET list never changes it.
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(PayeeID,Integer)
            ' Same connection handling as Insert and Delete: the connection is opened only if
            ' needed and closed afterwards only if it was closed before the call.
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' Returns the number of rows the UPDATE changed: 1 when the original values
                ' matched and 0 when the row was changed or removed since it was read. The refresh
                ' SELECT does not add to this count.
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
