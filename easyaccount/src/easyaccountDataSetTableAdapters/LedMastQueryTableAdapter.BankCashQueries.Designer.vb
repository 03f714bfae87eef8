Namespace easyaccountDataSetTableAdapters
    
    Partial Public Class LedMastQueryTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function FillLedMastBankName(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year,String)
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
        Public Overloads Overridable Function GetData(ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year,String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAllLedger(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Active As Boolean, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Active,Boolean)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year,String)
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
        Public Overloads Overridable Function GetDataBy15(ByVal CompID As Integer, ByVal Active As Boolean, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Active,Boolean)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year,String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByAllLedgerLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Active As Boolean, ByVal LedgerName As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Active,Boolean)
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy16(ByVal CompID As Integer, ByVal Active As Boolean, ByVal LedgerName As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Active,Boolean)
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
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByALLLedgers(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy38(ByVal CompID As Integer) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByALLLedgersLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal LedgerName As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(LedgerName,String)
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
        Public Overloads Overridable Function GetDataBy39(ByVal CompID As Integer, ByVal LedgerName As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID,Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(LedgerName,String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByBankCash(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Year As String, ByVal Active As Boolean, ByVal CompID As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Year,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(CompID,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy13(ByVal Year As String, ByVal Active As Boolean, ByVal CompID As Integer) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(Year,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(CompID,Integer)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByBankCashLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy14(ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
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
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByCashonhand(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year,String)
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
        Public Overloads Overridable Function GetDataBy1(ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year,String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByCashonhandLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(8)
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
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy2(ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(8)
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
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByDutyTax(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal DTIsSalesTax As Global.System.Nullable(Of Boolean), ByVal DutyTaxType As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(9)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            If (DTIsSalesTax.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(DTIsSalesTax.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (DutyTaxType Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(DutyTaxType,String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(Year,String)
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
        Public Overloads Overridable Function GetDataBy4(ByVal Active As Boolean, ByVal CompID As Integer, ByVal DTIsSalesTax As Global.System.Nullable(Of Boolean), ByVal DutyTaxType As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(9)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            If (DTIsSalesTax.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(DTIsSalesTax.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (DutyTaxType Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(DutyTaxType,String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(Year,String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByDutyTaxInExpense(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal DTTax As String, ByVal CompID As Integer, ByVal Active As Boolean, ByVal IsSalesTax As Global.System.Nullable(Of Boolean), ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(10)
            If (DTTax Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(DTTax,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Active,Boolean)
            If (IsSalesTax.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(IsSalesTax.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(Year,String)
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
        Public Overloads Overridable Function GetDataBy9(ByVal DTTax As String, ByVal CompID As Integer, ByVal Active As Boolean, ByVal IsSalesTax As Global.System.Nullable(Of Boolean), ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(10)
            If (DTTax Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(DTTax,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Active,Boolean)
            If (IsSalesTax.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(IsSalesTax.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(Year,String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByDutyTaxInExpenseLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal DTTax As String, ByVal IsSalesTax As Global.System.Nullable(Of Boolean), ByVal CompID As Integer, ByVal Active As Boolean, ByVal LedgerName As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(11)
            If (DTTax Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(DTTax,String)
            End If
            If (IsSalesTax.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(IsSalesTax.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(Active,Boolean)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerName,String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(Year,String)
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
        Public Overloads Overridable Function GetDataBy10(ByVal DTTax As String, ByVal IsSalesTax As Global.System.Nullable(Of Boolean), ByVal CompID As Integer, ByVal Active As Boolean, ByVal LedgerName As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(11)
            If (DTTax Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(DTTax,String)
            End If
            If (IsSalesTax.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(IsSalesTax.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(CompID,Integer)
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(Active,Boolean)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerName,String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(Year,String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByDutyTaxLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal DTIsSalesTax As Global.System.Nullable(Of Boolean), ByVal DutyTaxType As String, ByVal LedgerName As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(12)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            If (DTIsSalesTax.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(DTIsSalesTax.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (DutyTaxType Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(DutyTaxType,String)
            End If
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerName,String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(Year,String)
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
        Public Overloads Overridable Function GetDataBy5(ByVal Active As Boolean, ByVal CompID As Integer, ByVal DTIsSalesTax As Global.System.Nullable(Of Boolean), ByVal DutyTaxType As String, ByVal LedgerName As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(12)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            If (DTIsSalesTax.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(DTIsSalesTax.Value,Boolean)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (DutyTaxType Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(DutyTaxType,String)
            End If
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(LedgerName,String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(Year,String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByExpense(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(13)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year,String)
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
        Public Overloads Overridable Function GetDataBy6(ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(13)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active,Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID,Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year,String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
