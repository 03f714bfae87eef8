Namespace easyaccountDataSetTableAdapters
    
    Partial Public Class LedMastQueryTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByExpenseLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(14)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataBy8(ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(14)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBygrpmast(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(15)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataBy17(ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(15)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByIncome(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(16)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataBy11(ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(16)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByIncomeLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(17)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataBy12(ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(17)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByPurchaseAc(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(18)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataByPurAc(ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(18)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByPurchaseAcLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(19)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataByPurAcLike(ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(19)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBySalesAc(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(20)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataBy3(ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(20)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBySalesAcLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(21)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataBySalesAcLike(ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(21)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBySPExpense(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(22)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataBy7() As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(22)
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBySunCredit(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(23)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataBySunCr(ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(23)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBySunCreditLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(24)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataBySunCrLike(ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(24)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBySunDebit(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(25)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataBySunDebit(ByVal Active As Boolean, ByVal CompID As Integer, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(25)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillBySunDebitLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(26)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataBySunDebLike(ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(26)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByWOutCash(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Active As Boolean, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(27)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID, Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Active, Boolean)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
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
        Public Overloads Overridable Function GetDataBy36(ByVal CompID As Integer, ByVal Active As Boolean, ByVal Year As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(27)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID, Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Active, Boolean)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByWOutCashLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal CompID As Integer, ByVal Active As Boolean, ByVal Year As String, ByVal WoutCash As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(28)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID, Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Active, Boolean)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
            End If
            If (WoutCash Is Nothing) Then
                Throw New Global.System.ArgumentNullException("WoutCash")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(WoutCash, String)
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
        Public Overloads Overridable Function GetDataBy37(ByVal CompID As Integer, ByVal Active As Boolean, ByVal Year As String, ByVal WoutCash As String) As easyaccountDataSet.LedMastQueryDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(28)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CompID, Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Active, Boolean)
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(Year, String)
            End If
            If (WoutCash Is Nothing) Then
                Throw New Global.System.ArgumentNullException("WoutCash")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(WoutCash, String)
            End If
            Dim dataTable As easyaccountDataSet.LedMastQueryDataTable = New easyaccountDataSet.LedMastQueryDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillLedMastBankNameLike(ByVal dataTable As easyaccountDataSet.LedMastQueryDataTable, ByVal Active As Boolean, ByVal CompID As Integer, ByVal LedgerName As String, ByVal Year As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(29)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Active, Boolean)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(CompID, Integer)
            If (LedgerName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("LedgerName")
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(LedgerName, String)
            End If
            If (Year Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Year")
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(Year, String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
    End Class
    
End Namespace
