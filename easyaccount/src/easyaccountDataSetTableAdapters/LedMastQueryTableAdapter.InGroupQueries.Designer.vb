Namespace easyaccountDataSetTableAdapters
    
    Partial Public Class LedMastQueryTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Function GetDataBy(ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(29)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName,String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year,String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Function InGrp(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Year As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(30)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Credit,Boolean)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Function GetDataBy21(ByVal CompID As Integer, ByVal Year As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(30)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Credit,Boolean)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Function InGrpLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Year As String, ByVal LedgerName As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(31)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(7).Value = CType(Credit,Boolean)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Function GetDataBy20(ByVal CompID As Integer, ByVal Year As String, ByVal LedgerName As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(31)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(7).Value = CType(Credit,Boolean)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Function InGrpSubGrp(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Year As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(32)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Credit,Boolean)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Function GetDataBy22(ByVal CompID As Integer, ByVal Year As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(32)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Credit,Boolean)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Function InGrpSubGrpLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Year As String, ByVal LedName As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(33)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (LedName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedName,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(7).Value = CType(Credit,Boolean)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Function GetDataBy23(ByVal CompID As Integer, ByVal Year As String, ByVal LedName As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(33)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (LedName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedName,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(7).Value = CType(Credit,Boolean)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Function InSubGrp(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Year As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(34)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Credit,Boolean)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Function GetDataBy18(ByVal CompID As Integer, ByVal Year As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(34)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Credit,Boolean)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Function InSubGrpLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Year As String, ByVal LedgerName As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(35)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(7).Value = CType(Credit,Boolean)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Function GetDataBy19(ByVal CompID As Integer, ByVal Year As String, ByVal LedgerName As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(35)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(7).Value = CType(Credit,Boolean)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Function InTaxGrp(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Year As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(36)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Credit,Boolean)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Function GetDataBy30(ByVal CompID As Integer, ByVal Year As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(36)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Credit,Boolean)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Function InTaxGrpLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Year As String, ByVal LedgerName As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(37)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(7).Value = CType(Credit,Boolean)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Function GetDataBy31(ByVal CompID As Integer, ByVal Year As String, ByVal LedgerName As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(37)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(7).Value = CType(Credit,Boolean)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overridable Function InTaxGrpSubGrp(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Year As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(38)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Credit,Boolean)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overridable Function GetDataBy32(ByVal CompID As Integer, ByVal Year As String, ByVal IsSales As Global.System.Nullable(Of Boolean), ByVal Debit As Boolean, ByVal VName As String, ByVal VType As String, ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(38)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            If (IsSales.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(IsSales.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(6).Value = CType(Credit,Boolean)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
    End Class
    
End Namespace
