Partial Public Class easyaccountDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LedgerMastLedgerDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As easyaccountDataSet = New easyaccountDataSet()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "LedgerMastLedgerDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CalendarMastRow
        Inherits Global.System.Data.DataRow
        
        Private tableCalendarMast As CalendarMastDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCalendarMast = CType(Me.Table,CalendarMastDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Calendar() As String
            Get
                Return CType(Me(Me.tableCalendarMast.CalendarColumn),String)
            End Get
            Set
                Me(Me.tableCalendarMast.CalendarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableCalendarMast.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'CalendarMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCalendarMast.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Shared() As Boolean
            Get
                Return CType(Me(Me.tableCalendarMast.SharedColumn),Boolean)
            End Get
            Set
                Me(Me.tableCalendarMast.SharedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableCalendarMast.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableCalendarMast.ActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableCalendarMast.UserNameColumn),String)
            End Get
            Set
                Me(Me.tableCalendarMast.UserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserID() As Integer
            Get
                Return CType(Me(Me.tableCalendarMast.UserIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCalendarMast.UserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Year() As String
            Get
                Return CType(Me(Me.tableCalendarMast.YearColumn),String)
            End Get
            Set
                Me(Me.tableCalendarMast.YearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CalendarID() As Integer
            Get
                Return CType(Me(Me.tableCalendarMast.CalendarIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCalendarMast.CalendarIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableCalendarMast.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableCalendarMast.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class NarrationRow
        Inherits Global.System.Data.DataRow
        
        Private tableNarration As NarrationDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNarration = CType(Me.Table,NarrationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Narrate() As String
            Get
                Return CType(Me(Me.tableNarration.NarrateColumn),String)
            End Get
            Set
                Me(Me.tableNarration.NarrateColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class UnitMastRow
        Inherits Global.System.Data.DataRow
        
        Private tableUnitMast As UnitMastDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUnitMast = CType(Me.Table,UnitMastDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Unit() As String
            Get
                Return CType(Me(Me.tableUnitMast.UnitColumn),String)
            End Get
            Set
                Me(Me.tableUnitMast.UnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Decimal() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableUnitMast.DecimalColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Decimal' in table 'UnitMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUnitMast.DecimalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MainUnit() As String
            Get
                Try 
                    Return CType(Me(Me.tableUnitMast.MainUnitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainUnit' in table 'UnitMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUnitMast.MainUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InnerUnit() As String
            Get
                Try 
                    Return CType(Me(Me.tableUnitMast.InnerUnitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InnerUnit' in table 'UnitMast' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUnitMast.InnerUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitNos() As Integer
            Get
                Return CType(Me(Me.tableUnitMast.UnitNosColumn),Integer)
            End Get
            Set
                Me(Me.tableUnitMast.UnitNosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitType() As String
            Get
                Return CType(Me(Me.tableUnitMast.UnitTypeColumn),String)
            End Get
            Set
                Me(Me.tableUnitMast.UnitTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableUnitMast.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableUnitMast.ActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_DecimalNull() As Boolean
            Return Me.IsNull(Me.tableUnitMast.DecimalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_DecimalNull()
            Me(Me.tableUnitMast.DecimalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMainUnitNull() As Boolean
            Return Me.IsNull(Me.tableUnitMast.MainUnitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMainUnitNull()
            Me(Me.tableUnitMast.MainUnitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInnerUnitNull() As Boolean
            Return Me.IsNull(Me.tableUnitMast.InnerUnitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInnerUnitNull()
            Me(Me.tableUnitMast.InnerUnitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetItemMasterQueryRows() As ItemMasterQueryRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_ItemMaster_UnitMast1")),ItemMasterQueryRow())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetItemMasterMastRows() As ItemMasterMastRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_ItemMaster_UnitMast2")),ItemMasterMastRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LedMastQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tableLedMastQuery As LedMastQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLedMastQuery = CType(Me.Table,LedMastQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubGroup() As String
            Get
                Return CType(Me(Me.tableLedMastQuery.SubGroupColumn),String)
            End Get
            Set
                Me(Me.tableLedMastQuery.SubGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerID() As Integer
            Get
                Return CType(Me(Me.tableLedMastQuery.LedgerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableLedMastQuery.LedgerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerName() As String
            Get
                Return CType(Me(Me.tableLedMastQuery.LedgerNameColumn),String)
            End Get
            Set
                Me(Me.tableLedMastQuery.LedgerNameColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TransDataRow
        Inherits Global.System.Data.DataRow
        
        Private tableTransData As TransDataDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTransData = CType(Me.Table,TransDataDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerID() As Integer
            Get
                Return CType(Me(Me.tableTransData.LedgerIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTransData.LedgerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As Date
            Get
                Return CType(Me(Me.tableTransData.DateColumn),Date)
            End Get
            Set
                Me(Me.tableTransData.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EntryRefno() As Integer
            Get
                Return CType(Me(Me.tableTransData.EntryRefnoColumn),Integer)
            End Get
            Set
                Me(Me.tableTransData.EntryRefnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransID() As Integer
            Get
                Return CType(Me(Me.tableTransData.TransIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTransData.TransIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompID() As Integer
            Get
                Return CType(Me(Me.tableTransData.CompIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTransData.CompIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EntryDirectly() As Boolean
            Get
                Return CType(Me(Me.tableTransData.EntryDirectlyColumn),Boolean)
            End Get
            Set
                Me(Me.tableTransData.EntryDirectlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DrCr() As String
            Get
                Return CType(Me(Me.tableTransData.DbCrColumn),String)
            End Get
            Set
                Me(Me.tableTransData.DbCrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Debit() As Decimal
            Get
                Return CType(Me(Me.tableTransData.DebitColumn),Decimal)
            End Get
            Set
                Me(Me.tableTransData.DebitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Credit() As Decimal
            Get
                Return CType(Me(Me.tableTransData.CreditColumn),Decimal)
            End Get
            Set
                Me(Me.tableTransData.CreditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Year() As String
            Get
                Return CType(Me(Me.tableTransData.YearColumn),String)
            End Get
            Set
                Me(Me.tableTransData.YearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerName() As String
            Get
                Return CType(Me(Me.tableTransData.LedgerNameColumn),String)
            End Get
            Set
                Me(Me.tableTransData.LedgerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SlNo() As Integer
            Get
                Return CType(Me(Me.tableTransData.SlNoColumn),Integer)
            End Get
            Set
                Me(Me.tableTransData.SlNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Narration() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransData.NarrationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Narration' in table 'TransData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransData.NarrationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherType() As String
            Get
                Return CType(Me(Me.tableTransData.VoucherTypeColumn),String)
            End Get
            Set
                Me(Me.tableTransData.VoucherTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxType() As String
            Get
                Try 
                    Return CType(Me(Me.tableTransData.TaxTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxType' in table 'TransData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTransData.TaxTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxPer() As Decimal
            Get
                Return CType(Me(Me.tableTransData.TaxPerColumn),Decimal)
            End Get
            Set
                Me(Me.tableTransData.TaxPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherName() As String
            Get
                Return CType(Me(Me.tableTransData.VoucherNameColumn),String)
            End Get
            Set
                Me(Me.tableTransData.VoucherNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property compmastRow() As compmastRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TransData_compmast")),compmastRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TransData_compmast"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LedgerMastRow() As LedgerMastRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_TransData_LedgerMast")),LedgerMastRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_TransData_LedgerMast"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNarrationNull() As Boolean
            Return Me.IsNull(Me.tableTransData.NarrationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNarrationNull()
            Me(Me.tableTransData.NarrationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaxTypeNull() As Boolean
            Return Me.IsNull(Me.tableTransData.TaxTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaxTypeNull()
            Me(Me.tableTransData.TaxTypeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class PartyMastQueryRow
        Inherits Global.System.Data.DataRow
        
        Private tablePartyMastQuery As PartyMastQueryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePartyMastQuery = CType(Me.Table,PartyMastQueryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As String
            Get
                Return CType(Me(Me.tablePartyMastQuery.TypeColumn),String)
            End Get
            Set
                Me(Me.tablePartyMastQuery.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tablePartyMastQuery.NameColumn),String)
            End Get
            Set
                Me(Me.tablePartyMastQuery.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PartyID() As Integer
            Get
                Return CType(Me(Me.tablePartyMastQuery.PartyIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePartyMastQuery.PartyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PartyNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePartyMastQuery.PartyNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PartyNo' in table 'PartyMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyMastQuery.PartyNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Street() As String
            Get
                Try 
                    Return CType(Me(Me.tablePartyMastQuery.StreetColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Street' in table 'PartyMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyMastQuery.StreetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Area() As String
            Get
                Try 
                    Return CType(Me(Me.tablePartyMastQuery.AreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Area' in table 'PartyMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyMastQuery.AreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Place() As String
            Get
                Return CType(Me(Me.tablePartyMastQuery.PlaceColumn),String)
            End Get
            Set
                Me(Me.tablePartyMastQuery.PlaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pincode() As String
            Get
                Try 
                    Return CType(Me(Me.tablePartyMastQuery.PincodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pincode' in table 'PartyMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyMastQuery.PincodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Phone() As String
            Get
                Try 
                    Return CType(Me(Me.tablePartyMastQuery.PhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Phone' in table 'PartyMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyMastQuery.PhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mobile() As String
            Get
                Try 
                    Return CType(Me(Me.tablePartyMastQuery.MobileColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mobile' in table 'PartyMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyMastQuery.MobileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax() As String
            Get
                Try 
                    Return CType(Me(Me.tablePartyMastQuery.FaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fax' in table 'PartyMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyMastQuery.FaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tablePartyMastQuery.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'PartyMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyMastQuery.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Web() As String
            Get
                Try 
                    Return CType(Me(Me.tablePartyMastQuery.WebColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Web' in table 'PartyMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyMastQuery.WebColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIN() As String
            Get
                Try 
                    Return CType(Me(Me.tablePartyMastQuery.TINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIN' in table 'PartyMastQuery' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyMastQuery.TINColumn) = value
            End Set
        End Property
    End Class
    
End Class
