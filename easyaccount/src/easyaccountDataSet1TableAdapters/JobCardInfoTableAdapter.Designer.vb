Namespace easyaccountDataSet1TableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class JobCardInfoTableAdapter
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
            tableMapping.DataSetTable = "JobCardInfo"
            tableMapping.ColumnMappings.Add("JobCardID", "JobCardID")
            tableMapping.ColumnMappings.Add("CustomerName", "CustomerName")
            tableMapping.ColumnMappings.Add("Process", "Process")
            tableMapping.ColumnMappings.Add("PartyRefNo", "PartyRefNo")
            tableMapping.ColumnMappings.Add("ItemCode", "ItemCode")
            tableMapping.ColumnMappings.Add("ItemName", "ItemName")
            tableMapping.ColumnMappings.Add("ItemID", "ItemID")
            tableMapping.ColumnMappings.Add("Lot", "Lot")
            tableMapping.ColumnMappings.Add("CustomerID", "CustomerID")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection
            Me._connection.ConnectionString = My.MySettings.Default.easyaccountConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(7) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT     JobCardMain.JobCardID, JobCardMain.CustomerName, JobCardMain.Process," & _ 
                " JobCardMain.PartyRefNo, JobCardSub.ItemCode, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      JobCardSub.ItemName, Jo"& _ 
                "bCardSub.ItemID, JobCardSub.Lot, JobCardMain.CustomerID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         JobCardMain INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"   "& _ 
                "                   JobCardSub ON JobCardMain.JobCardID = JobCardSub.JobCardID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE     (JobCardMain.CompID = @Compid) AND (JobCardMain.Year ="& _ 
                " @year)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY JobCardMain.PartyRefNo"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Compid", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@year", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT     JobCardMain.JobCardID, JobCardMain.CustomerName, JobCardMain.Process," & _ 
                " JobCardMain.PartyRefNo, JobCardSub.ItemCode, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      JobCardSub.ItemName, Jo"& _ 
                "bCardSub.ItemID, JobCardSub.Lot, JobCardMain.CustomerID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         JobCardMain INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"   "& _ 
                "                   JobCardSub ON JobCardMain.JobCardID = JobCardSub.JobCardID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE     (JobCardMain.CompID = @Compid) AND (JobCardMain.Year ="& _ 
                " @year) AND (JobCardMain.PartyRefNo = @PartyRefNo) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      (JobCardMain.CustomerI"& _ 
                "D = @CustomerID)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY JobCardSub.Lot"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Compid", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@year", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PartyRefNo", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "PartyRefNo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT     JobCardMain.JobCardID, JobCardMain.CustomerName, JobCardMain.Process," & _ 
                " JobCardMain.PartyRefNo, JobCardSub.ItemCode, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      JobCardSub.ItemName, Jo"& _ 
                "bCardSub.ItemID, JobCardSub.Lot, JobCardMain.CustomerID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         JobCardMain INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"   "& _ 
                "                   JobCardSub ON JobCardMain.JobCardID = JobCardSub.JobCardID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE     (JobCardMain.CompID = @Compid) AND (JobCardMain.Year ="& _ 
                " @year) AND (JobCardMain.PartyRefNo = @PartyRefNo) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      (JobCardSub.Lot LIKE @L"& _ 
                "ot + N"&Global.Microsoft.VisualBasic.ChrW(39)&"%"&Global.Microsoft.VisualBasic.ChrW(39)&") AND (JobCardMain.CustomerID = @CustomerID)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY "& _ 
                "JobCardSub.Lot"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Compid", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@year", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PartyRefNo", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "PartyRefNo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lot", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Lot", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT     JobCardMain.JobCardID, JobCardMain.CustomerName, JobCardMain.Process," & _ 
                " JobCardMain.PartyRefNo, JobCardSub.ItemCode, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      JobCardSub.ItemName, Jo"& _ 
                "bCardSub.ItemID, JobCardSub.Lot, JobCardMain.CustomerID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         JobCardMain INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"   "& _ 
                "                   JobCardSub ON JobCardMain.JobCardID = JobCardSub.JobCardID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE     (JobCardMain.CompID = @Compid) AND (JobCardMain.Year ="& _ 
                " @year) AND (JobCardMain.CustomerID = @CustomerID)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY JobCardMain.PartyRefNo"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Compid", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@year", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT     JobCardMain.JobCardID, JobCardMain.CustomerName, JobCardMain.Process," & _ 
                " JobCardMain.PartyRefNo, JobCardSub.ItemCode, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      JobCardSub.ItemName, Jo"& _ 
                "bCardSub.ItemID, JobCardSub.Lot, JobCardMain.CustomerID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         JobCardMain INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"   "& _ 
                "                   JobCardSub ON JobCardMain.JobCardID = JobCardSub.JobCardID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE     (JobCardMain.CompID = @Compid) AND (JobCardMain.Year ="& _ 
                " @year) AND (JobCardMain.PartyRefNo LIKE @PartyRefNo + "&Global.Microsoft.VisualBasic.ChrW(39)&"%"&Global.Microsoft.VisualBasic.ChrW(39)&") AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                  "& _ 
                "    (JobCardMain.CustomerID = @CustomerID)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY JobCardMain.PartyRefNo"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Compid", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@year", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PartyRefNo", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "PartyRefNo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CustomerID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CustomerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT     JobCardMain.JobCardID, JobCardMain.CustomerName, JobCardMain.Process," & _ 
                " JobCardMain.PartyRefNo, JobCardSub.ItemCode, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      JobCardSub.ItemName, Jo"& _ 
                "bCardSub.ItemID, JobCardSub.Lot"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         JobCardMain INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"              "& _ 
                "        JobCardSub ON JobCardMain.JobCardID = JobCardSub.JobCardID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHER"& _ 
                "E     (JobCardMain.CompID = @Compid) AND (JobCardMain.Year = @year) AND (JobCardMain" & _ 
                ".PartyRefNo = @PartyRefNo) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      (JobCardSub.Lot LIKE @Lot + N"&Global.Microsoft.VisualBasic.ChrW(39)&"%"&Global.Microsoft.VisualBasic.ChrW(39)&")"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY "& _ 
                "JobCardSub.Lot"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Compid", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@year", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PartyRefNo", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "PartyRefNo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lot", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Lot", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(6) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(6).Connection = Me.Connection
            Me._commandCollection(6).CommandText = "SELECT     JobCardMain.JobCardID, JobCardMain.CustomerName, JobCardMain.Process," & _ 
                " JobCardMain.PartyRefNo, JobCardSub.ItemCode, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      JobCardSub.ItemName, Jo"& _ 
                "bCardSub.ItemID, JobCardSub.Lot"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         JobCardMain INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"              "& _ 
                "        JobCardSub ON JobCardMain.JobCardID = JobCardSub.JobCardID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHER"& _ 
                "E     (JobCardMain.CompID = @Compid) AND (JobCardMain.Year = @year) AND (JobCardMain" & _ 
                ".PartyRefNo = @PartyRefNo)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY JobCardSub.Lot"
            Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Compid", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@year", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PartyRefNo", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "PartyRefNo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(7) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(7).Connection = Me.Connection
            Me._commandCollection(7).CommandText = "SELECT     JobCardMain.JobCardID, JobCardMain.CustomerName, JobCardMain.Process," & _ 
                " JobCardMain.PartyRefNo, JobCardSub.ItemCode, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      JobCardSub.ItemName, Jo"& _ 
                "bCardSub.ItemID, JobCardSub.Lot"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         JobCardMain INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"              "& _ 
                "        JobCardSub ON JobCardMain.JobCardID = JobCardSub.JobCardID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHER"& _ 
                "E     (JobCardMain.CompID = @Compid) AND (JobCardMain.Year = @year) AND (JobCardMain" & _ 
                ".PartyRefNo LIKE @PartyRefNo + "&Global.Microsoft.VisualBasic.ChrW(39)&"%"&Global.Microsoft.VisualBasic.ChrW(39)&")"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY JobCardMain.PartyRefN"& _ 
                "o"
            Me._commandCollection(7).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Compid", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@year", Global.System.Data.SqlDbType.NVarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(7).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PartyRefNo", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "PartyRefNo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function FillByPartyRefNo(ByVal dataTable As easyaccountDataSet1.JobCardInfoDataTable, ByVal Compid As Integer, ByVal year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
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
        Public Overloads Overridable Function GetData(ByVal Compid As Integer, ByVal year As String) As easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            Dim dataTable As easyaccountDataSet1.JobCardInfoDataTable = New easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByCustPartyLot(ByVal dataTable As easyaccountDataSet1.JobCardInfoDataTable, ByVal Compid As Integer, ByVal year As String, ByVal PartyRefNo As String, ByVal CustomerID As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            If (PartyRefNo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PartyRefNo")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(PartyRefNo,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CustomerID,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy5(ByVal Compid As Integer, ByVal year As String, ByVal PartyRefNo As String, ByVal CustomerID As Integer) As easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            If (PartyRefNo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PartyRefNo")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(PartyRefNo,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CustomerID,Integer)
            Dim dataTable As easyaccountDataSet1.JobCardInfoDataTable = New easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByCustPartyLotLike(ByVal dataTable As easyaccountDataSet1.JobCardInfoDataTable, ByVal Compid As Integer, ByVal year As String, ByVal PartyRefNo As String, ByVal Lot As String, ByVal CustomerID As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            If (PartyRefNo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PartyRefNo")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(PartyRefNo,String)
            End If
            If (Lot Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Lot")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Lot,String)
            End If
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(CustomerID,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy6(ByVal Compid As Integer, ByVal year As String, ByVal PartyRefNo As String, ByVal Lot As String, ByVal CustomerID As Integer) As easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            If (PartyRefNo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PartyRefNo")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(PartyRefNo,String)
            End If
            If (Lot Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Lot")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Lot,String)
            End If
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(CustomerID,Integer)
            Dim dataTable As easyaccountDataSet1.JobCardInfoDataTable = New easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByCustPartyRefNo(ByVal dataTable As easyaccountDataSet1.JobCardInfoDataTable, ByVal Compid As Integer, ByVal year As String, ByVal CustomerID As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(CustomerID,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy3(ByVal Compid As Integer, ByVal year As String, ByVal CustomerID As Integer) As easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(CustomerID,Integer)
            Dim dataTable As easyaccountDataSet1.JobCardInfoDataTable = New easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByCustPartyRefNoLike(ByVal dataTable As easyaccountDataSet1.JobCardInfoDataTable, ByVal Compid As Integer, ByVal year As String, ByVal PartyRefNo As String, ByVal CustomerID As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            If (PartyRefNo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PartyRefNo")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(PartyRefNo,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CustomerID,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy4(ByVal Compid As Integer, ByVal year As String, ByVal PartyRefNo As String, ByVal CustomerID As Integer) As easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            If (PartyRefNo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PartyRefNo")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(PartyRefNo,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CustomerID,Integer)
            Dim dataTable As easyaccountDataSet1.JobCardInfoDataTable = New easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByLotLike(ByVal dataTable As easyaccountDataSet1.JobCardInfoDataTable, ByVal Compid As Integer, ByVal year As String, ByVal PartyRefNo As String, ByVal Lot As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            If (PartyRefNo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PartyRefNo")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(PartyRefNo,String)
            End If
            If (Lot Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Lot")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Lot,String)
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
        Public Overloads Overridable Function GetDataBy2(ByVal Compid As Integer, ByVal year As String, ByVal PartyRefNo As String, ByVal Lot As String) As easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            If (PartyRefNo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PartyRefNo")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(PartyRefNo,String)
            End If
            If (Lot Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Lot")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Lot,String)
            End If
            Dim dataTable As easyaccountDataSet1.JobCardInfoDataTable = New easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByPartyLot(ByVal dataTable As easyaccountDataSet1.JobCardInfoDataTable, ByVal Compid As Integer, ByVal year As String, ByVal PartyRefNo As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            If (PartyRefNo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PartyRefNo")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(PartyRefNo,String)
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
        Public Overloads Overridable Function GetDataBy1(ByVal Compid As Integer, ByVal year As String, ByVal PartyRefNo As String) As easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            If (PartyRefNo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PartyRefNo")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(PartyRefNo,String)
            End If
            Dim dataTable As easyaccountDataSet1.JobCardInfoDataTable = New easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByPartyRefNoLike(ByVal dataTable As easyaccountDataSet1.JobCardInfoDataTable, ByVal Compid As Integer, ByVal year As String, ByVal PartyRefNo As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            If (PartyRefNo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PartyRefNo")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(PartyRefNo,String)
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
        Public Overloads Overridable Function GetDataBy(ByVal Compid As Integer, ByVal year As String, ByVal PartyRefNo As String) As easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Compid,Integer)
            If (year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(year,String)
            End If
            If (PartyRefNo Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PartyRefNo")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(PartyRefNo,String)
            End If
            Dim dataTable As easyaccountDataSet1.JobCardInfoDataTable = New easyaccountDataSet1.JobCardInfoDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
