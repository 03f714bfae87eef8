Option Strict Off
Option Explicit On

Namespace easyaccountDataSet1TableAdapters
    
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class TransDataTableAdapter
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
            tableMapping.DataSetTable = "TransData"
            tableMapping.ColumnMappings.Add("LedgerID", "LedgerID")
            tableMapping.ColumnMappings.Add("Date", "Date")
            tableMapping.ColumnMappings.Add("EntryRefno", "EntryRefno")
            tableMapping.ColumnMappings.Add("TransID", "TransID")
            tableMapping.ColumnMappings.Add("EntryDirectly", "EntryDirectly")
            tableMapping.ColumnMappings.Add("Debit", "Debit")
            tableMapping.ColumnMappings.Add("Credit", "Credit")
            tableMapping.ColumnMappings.Add("LedgerName", "LedgerName")
            tableMapping.ColumnMappings.Add("Narration", "Narration")
            tableMapping.ColumnMappings.Add("VoucherType", "VoucherType")
            tableMapping.ColumnMappings.Add("VoucherName", "VoucherName")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.easyaccountConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(5) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT     TransData.LedgerID, TransData.Date, TransData.EntryRefno, TransData" & _ 
                ".EntryDirectly, TransData.Debit, TransData.Credit, TransData.LedgerName, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      TransData.Narration, TransData.VoucherType, TransData.VoucherNa" & _ 
                "me, TransData.TransID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         LedgerMast INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      GrpMast ON Ledger"& _ 
                "Mast.GroupID = GrpMast.GroupID INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      TransData ON LedgerMast.LedgerID = TransData." & _ 
                "LedgerID"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE     (TransData.Date >= @FromDate) AND (TransData.Date <= @ToDate) AND (Trans"& _ 
                "Data.Year = @YEar) AND (LedgerMast.CompID = @CompID) AND "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                      (LedgerMast.LedgerID <>"& _ 
                " @LedgerID)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY TransData.Date, TransData.VSlNo, TransData.EntryRefno, TransData.S"& _ 
                "lNo"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FromDate", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ToDate", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@YEar", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT TransData.Credit, TransData.Date, TransData.Debit, TransData.EntryDirectly, " & _ 
                "TransData.EntryRefno, TransData.LedgerID, TransData.LedgerName, TransData.Narrat"& _ 
                "ion, TransData.TransID, TransData.VoucherName, TransData.VoucherType FROM Ledger"& _ 
                "Mast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransD"& _ 
                "ata ON LedgerMast.LedgerID = TransData.LedgerID WHERE (TransData.Date >= @FromDa"& _ 
                "te) AND (TransData.Date <= @ToDate) AND (TransData.Year = @YEar) AND (LedgerMast."& _ 
                "CompID = @CompID) AND (LedgerMast.LedgerID <> @LedgerID) AND (TransData.Credit >="& _ 
                " @Amt) AND (TransData.Credit <= @Amt2) ORDER BY TransData.Date, TransData.VSlNo,"& _ 
                " TransData.EntryRefno, TransData.SlNo"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FromDate", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ToDate", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@YEar", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Amt", Global.System.Data.SqlDbType.Money, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Credit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Amt2", Global.System.Data.SqlDbType.Money, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Credit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT TransData.Credit, TransData.Date, TransData.Debit, TransData.EntryDirectly, " & _ 
                "TransData.EntryRefno, TransData.LedgerID, TransData.LedgerName, TransData.Narrat"& _ 
                "ion, TransData.TransID, TransData.VoucherName, TransData.VoucherType FROM Ledger"& _ 
                "Mast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransD"& _ 
                "ata ON LedgerMast.LedgerID = TransData.LedgerID WHERE (TransData.Date >= @FromDa"& _ 
                "te) AND (TransData.Date <= @ToDate) AND (TransData.Year = @YEar) AND (LedgerMast."& _ 
                "CompID = @CompID) AND (LedgerMast.LedgerID <> @LedgerID) AND (TransData.Credit >="& _ 
                " @Amt) AND (TransData.Credit <= @Amt2) AND (TransData.VoucherType = @VoucherType"& _ 
                ") ORDER BY TransData.Date, TransData.VSlNo, TransData.EntryRefno, TransData.SlNo"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FromDate", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ToDate", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@YEar", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Amt", Global.System.Data.SqlDbType.Money, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Credit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Amt2", Global.System.Data.SqlDbType.Money, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Credit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VoucherType", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "VoucherType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT TransData.Credit, TransData.Date, TransData.Debit, TransData.EntryDirectly, " & _ 
                "TransData.EntryRefno, TransData.LedgerID, TransData.LedgerName, TransData.Narrat"& _ 
                "ion, TransData.TransID, TransData.VoucherName, TransData.VoucherType FROM Ledger"& _ 
                "Mast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransD"& _ 
                "ata ON LedgerMast.LedgerID = TransData.LedgerID WHERE (TransData.Date >= @FromDa"& _ 
                "te) AND (TransData.Date <= @ToDate) AND (TransData.Year = @YEar) AND (LedgerMast."& _ 
                "CompID = @CompID) AND (LedgerMast.LedgerID <> @LedgerID) AND (TransData.Debit >= "& _ 
                "@Amt) AND (TransData.Debit <= @Amt2) ORDER BY TransData.Date, TransData.VSlNo, T"& _ 
                "ransData.EntryRefno, TransData.SlNo"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FromDate", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ToDate", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@YEar", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Amt", Global.System.Data.SqlDbType.Money, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Debit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Amt2", Global.System.Data.SqlDbType.Money, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Debit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT TransData.Credit, TransData.Date, TransData.Debit, TransData.EntryDirectly, " & _ 
                "TransData.EntryRefno, TransData.LedgerID, TransData.LedgerName, TransData.Narrat"& _ 
                "ion, TransData.TransID, TransData.VoucherName, TransData.VoucherType FROM Ledger"& _ 
                "Mast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransD"& _ 
                "ata ON LedgerMast.LedgerID = TransData.LedgerID WHERE (TransData.Date >= @FromDa"& _ 
                "te) AND (TransData.Date <= @ToDate) AND (TransData.Year = @YEar) AND (LedgerMast."& _ 
                "CompID = @CompID) AND (LedgerMast.LedgerID <> @LedgerID) AND (TransData.Debit >= "& _ 
                "@Amt) AND (TransData.Debit <= @Amt2) AND (TransData.VoucherType = @VoucherType) "& _ 
                "ORDER BY TransData.Date, TransData.VSlNo, TransData.EntryRefno, TransData.SlNo"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FromDate", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ToDate", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@YEar", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Amt", Global.System.Data.SqlDbType.Money, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Debit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Amt2", Global.System.Data.SqlDbType.Money, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "Debit", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VoucherType", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "VoucherType", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT TransData.Credit, TransData.Date, TransData.Debit, TransData.EntryDirectly, " & _ 
                "TransData.EntryRefno, TransData.LedgerID, TransData.LedgerName, TransData.Narrat"& _ 
                "ion, TransData.TransID, TransData.VoucherName, TransData.VoucherType FROM Ledger"& _ 
                "Mast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransD"& _ 
                "ata ON LedgerMast.LedgerID = TransData.LedgerID WHERE (TransData.Date >= @FromDa"& _ 
                "te) AND (TransData.Date <= @ToDate) AND (TransData.Year = @YEar) AND (LedgerMast."& _ 
                "CompID = @CompID) AND (LedgerMast.LedgerID <> @LedgerID) ORDER BY TransData.Date"& _ 
                ", TransData.VSlNo, TransData.EntryRefno, TransData.SlNo"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FromDate", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ToDate", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Date", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@YEar", Global.System.Data.SqlDbType.NVarChar, 50, Global.System.Data.ParameterDirection.Input, 0, 0, "Year", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CompID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CompID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LedgerID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "LedgerID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function FillByTwoDate(ByVal dataTable As easyaccountDataSet1.TransDataDataTable, ByVal FromDate As Date, ByVal ToDate As Date, ByVal YEar As String, ByVal CompID As Integer, ByVal LedgerID As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(FromDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ToDate,Date)
            If (YEar Is Nothing) Then
                Throw New Global.System.ArgumentNullException("YEar")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(YEar,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerID,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal FromDate As Date, ByVal ToDate As Date, ByVal YEar As String, ByVal CompID As Integer, ByVal LedgerID As Integer) As easyaccountDataSet1.TransDataDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(FromDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ToDate,Date)
            If (YEar Is Nothing) Then
                Throw New Global.System.ArgumentNullException("YEar")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(YEar,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerID,Integer)
            Dim dataTable As easyaccountDataSet1.TransDataDataTable = New easyaccountDataSet1.TransDataDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByCreditAmtAllVou(ByVal dataTable As easyaccountDataSet1.TransDataDataTable, ByVal FromDate As Date, ByVal ToDate As Date, ByVal YEar As String, ByVal CompID As Integer, ByVal LedgerID As Integer, ByVal Amt As Decimal, ByVal Amt2 As Decimal) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(FromDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ToDate,Date)
            If (YEar Is Nothing) Then
                Throw New Global.System.ArgumentNullException("YEar")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(YEar,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerID,Integer)
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Amt,Decimal)
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Amt2,Decimal)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy2(ByVal FromDate As Date, ByVal ToDate As Date, ByVal YEar As String, ByVal CompID As Integer, ByVal LedgerID As Integer, ByVal Amt As Decimal, ByVal Amt2 As Decimal) As easyaccountDataSet1.TransDataDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(FromDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ToDate,Date)
            If (YEar Is Nothing) Then
                Throw New Global.System.ArgumentNullException("YEar")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(YEar,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerID,Integer)
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Amt,Decimal)
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Amt2,Decimal)
            Dim dataTable As easyaccountDataSet1.TransDataDataTable = New easyaccountDataSet1.TransDataDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByCreditAmtParVou(ByVal dataTable As easyaccountDataSet1.TransDataDataTable, ByVal FromDate As Date, ByVal ToDate As Date, ByVal YEar As String, ByVal CompID As Integer, ByVal LedgerID As Integer, ByVal Amt As Decimal, ByVal Amt2 As Decimal, ByVal VoucherType As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(FromDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ToDate,Date)
            If (YEar Is Nothing) Then
                Throw New Global.System.ArgumentNullException("YEar")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(YEar,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerID,Integer)
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Amt,Decimal)
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Amt2,Decimal)
            If (VoucherType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VoucherType")
            Else
                Me.Adapter.SelectCommand.Parameters(7).Value = CType(VoucherType,String)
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
        Public Overloads Overridable Function GetDataBy3(ByVal FromDate As Date, ByVal ToDate As Date, ByVal YEar As String, ByVal CompID As Integer, ByVal LedgerID As Integer, ByVal Amt As Decimal, ByVal Amt2 As Decimal, ByVal VoucherType As String) As easyaccountDataSet1.TransDataDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(FromDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ToDate,Date)
            If (YEar Is Nothing) Then
                Throw New Global.System.ArgumentNullException("YEar")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(YEar,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerID,Integer)
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Amt,Decimal)
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Amt2,Decimal)
            If (VoucherType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VoucherType")
            Else
                Me.Adapter.SelectCommand.Parameters(7).Value = CType(VoucherType,String)
            End If
            Dim dataTable As easyaccountDataSet1.TransDataDataTable = New easyaccountDataSet1.TransDataDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByDebitAmtAllVou(ByVal dataTable As easyaccountDataSet1.TransDataDataTable, ByVal FromDate As Date, ByVal ToDate As Date, ByVal YEar As String, ByVal CompID As Integer, ByVal LedgerID As Integer, ByVal Amt As Decimal, ByVal Amt2 As Decimal) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(FromDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ToDate,Date)
            If (YEar Is Nothing) Then
                Throw New Global.System.ArgumentNullException("YEar")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(YEar,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerID,Integer)
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Amt,Decimal)
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Amt2,Decimal)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy(ByVal FromDate As Date, ByVal ToDate As Date, ByVal YEar As String, ByVal CompID As Integer, ByVal LedgerID As Integer, ByVal Amt As Decimal, ByVal Amt2 As Decimal) As easyaccountDataSet1.TransDataDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(FromDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ToDate,Date)
            If (YEar Is Nothing) Then
                Throw New Global.System.ArgumentNullException("YEar")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(YEar,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerID,Integer)
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Amt,Decimal)
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Amt2,Decimal)
            Dim dataTable As easyaccountDataSet1.TransDataDataTable = New easyaccountDataSet1.TransDataDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByDebitAmtParVou(ByVal dataTable As easyaccountDataSet1.TransDataDataTable, ByVal FromDate As Date, ByVal ToDate As Date, ByVal YEar As String, ByVal CompID As Integer, ByVal LedgerID As Integer, ByVal Amt As Decimal, ByVal Amt2 As Decimal, ByVal VoucherType As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(FromDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ToDate,Date)
            If (YEar Is Nothing) Then
                Throw New Global.System.ArgumentNullException("YEar")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(YEar,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerID,Integer)
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Amt,Decimal)
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Amt2,Decimal)
            If (VoucherType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VoucherType")
            Else
                Me.Adapter.SelectCommand.Parameters(7).Value = CType(VoucherType,String)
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
        Public Overloads Overridable Function GetDataBy1(ByVal FromDate As Date, ByVal ToDate As Date, ByVal YEar As String, ByVal CompID As Integer, ByVal LedgerID As Integer, ByVal Amt As Decimal, ByVal Amt2 As Decimal, ByVal VoucherType As String) As easyaccountDataSet1.TransDataDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(FromDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ToDate,Date)
            If (YEar Is Nothing) Then
                Throw New Global.System.ArgumentNullException("YEar")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(YEar,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerID,Integer)
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Amt,Decimal)
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Amt2,Decimal)
            If (VoucherType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VoucherType")
            Else
                Me.Adapter.SelectCommand.Parameters(7).Value = CType(VoucherType,String)
            End If
            Dim dataTable As easyaccountDataSet1.TransDataDataTable = New easyaccountDataSet1.TransDataDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByTwoDateForChart(ByVal dataTable As easyaccountDataSet1.TransDataDataTable, ByVal FromDate As Date, ByVal ToDate As Date, ByVal YEar As String, ByVal CompID As Integer, ByVal LedgerID As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(FromDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ToDate,Date)
            If (YEar Is Nothing) Then
                Throw New Global.System.ArgumentNullException("YEar")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(YEar,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerID,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy4(ByVal FromDate As Date, ByVal ToDate As Date, ByVal YEar As String, ByVal CompID As Integer, ByVal LedgerID As Integer) As easyaccountDataSet1.TransDataDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(FromDate,Date)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(ToDate,Date)
            If (YEar Is Nothing) Then
                Throw New Global.System.ArgumentNullException("YEar")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(YEar,String)
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerID,Integer)
            Dim dataTable As easyaccountDataSet1.TransDataDataTable = New easyaccountDataSet1.TransDataDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
