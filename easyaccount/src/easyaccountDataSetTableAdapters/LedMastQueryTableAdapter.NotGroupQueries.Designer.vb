Option Strict Off
Option Explicit On

Namespace easyaccountDataSetTableAdapters
    
    Partial Public Class LedMastQueryTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function InTaxGrpSubGrpLike(  _
                    ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable,  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal LedName As String,  _
                    ByVal IsSales As Global.System.Nullable(Of Boolean),  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(39)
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
        Public Overloads Overridable Function GetDataBy33(  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal LedName As String,  _
                    ByVal IsSales As Global.System.Nullable(Of Boolean),  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(39)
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
        Public Overloads Overridable Function InTaxSubGrp(  _
                    ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable,  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal IsSales As Global.System.Nullable(Of Boolean),  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(40)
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
        Public Overloads Overridable Function GetDataBy34(  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal IsSales As Global.System.Nullable(Of Boolean),  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(40)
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
        Public Overloads Overridable Function InTaxSubGrpLike(  _
                    ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable,  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal LedgerName As String,  _
                    ByVal IsSales As Global.System.Nullable(Of Boolean),  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(41)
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
        Public Overloads Overridable Function GetDataBy35(  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal LedgerName As String,  _
                    ByVal IsSales As Global.System.Nullable(Of Boolean),  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(41)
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
        Public Overloads Overridable Function NotGrp(  _
                    ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable,  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(42)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Credit,Boolean)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy24(  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(42)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Credit,Boolean)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function NotGrpLike(  _
                    ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable,  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal LedgerName As String,  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(43)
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
        Public Overloads Overridable Function GetDataBy25(  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal LedgerName As String,  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(43)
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
        Public Overloads Overridable Function NotGrpSubGrp(  _
                    ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable,  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(44)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Credit,Boolean)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy26(  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(44)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Credit,Boolean)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function NotGrpSubGrpLike(  _
                    ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable,  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal LedName As String,  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(45)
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
        Public Overloads Overridable Function GetDataBy27(  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal LedName As String,  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(45)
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
        Public Overloads Overridable Function NotSubGrp(  _
                    ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable,  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(46)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Credit,Boolean)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy28(  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(46)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Year,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Debit,Boolean)
            If (VName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VName")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(VName,String)
            End If
            If (VType Is Nothing) Then
                Throw New Global.System.ArgumentNullException("VType")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(VType,String)
            End If
            Me.Adapter.SelectCommand.Parameters(5).Value = CType(Credit,Boolean)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function NotSubGrpLike(  _
                    ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable,  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal LedgerName As String,  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(47)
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
        Public Overloads Overridable Function GetDataBy29(  _
                    ByVal CompID As Integer,  _
                    ByVal Year As String,  _
                    ByVal LedgerName As String,  _
                    ByVal Debit As Boolean,  _
                    ByVal VName As String,  _
                    ByVal VType As String,  _
                    ByVal Credit As Boolean) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(47)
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
