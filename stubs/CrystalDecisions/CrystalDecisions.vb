' Stand-in for Crystal Reports (CrystalDecisions.*), a report renderer that can't be had here.
' A plain stand-in written from the program's callers: a ReportDocument keeps the report file,
' log-on, sort and parameter values the program gives it, and the viewer shows them as text.
' Nothing is rendered and nothing is printed.
Imports System.Collections.Generic
Imports System.Windows.Forms

Namespace CrystalDecisions.Shared

    Public Enum SortDirection
        AscendingOrder = 0
        DescendingOrder = 1
    End Enum

    Public Class ConnectionInfo
        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property UserID As String = ""
        Public Property Password As String = ""
        Public Property IntegratedSecurity As Boolean
    End Class

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class

End Namespace

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class FieldDefinition
        Public Property Name As String = ""
        Public Property TableName As String = ""
    End Class

    Public Class DatabaseFieldDefinition
        Inherits FieldDefinition
    End Class

    Public Class DatabaseFieldDefinitions
        Private ReadOnly MyTable As Table
        Private ReadOnly MyFields As New Dictionary(Of String, DatabaseFieldDefinition)(StringComparer.OrdinalIgnoreCase)
        Friend Sub New(ByVal OwnerTable As Table)
            MyTable = OwnerTable
        End Sub
        ' A field is known by its name; the stand-in has no report file to list the fields from.
        Default Public ReadOnly Property Item(ByVal FieldName As String) As DatabaseFieldDefinition
            Get
                If Not MyFields.ContainsKey(FieldName) Then
                    MyFields(FieldName) = New DatabaseFieldDefinition With {.Name = FieldName, .TableName = MyTable.Name}
                End If
                Return MyFields(FieldName)
            End Get
        End Property
    End Class

    Public Class Table
        Public Property Name As String = ""
        Public Property Location As String = ""
        Public Property LogOnInfo As New CrystalDecisions.Shared.TableLogOnInfo
        Public ReadOnly Property Fields As DatabaseFieldDefinitions
        Public Sub New(ByVal TableName As String)
            Name = TableName
            Location = TableName
            Fields = New DatabaseFieldDefinitions(Me)
        End Sub
        ''' <summary>
        ''' Crystal Reports applies the log-on to the table's connection. This stub only stores it.
        ''' </summary>
        Public Sub ApplyLogOnInfo(ByVal LogOnInfo As CrystalDecisions.Shared.TableLogOnInfo)
            Me.LogOnInfo = LogOnInfo
        End Sub
    End Class

    Public Class Tables
        Implements IEnumerable(Of Table)
        Private ReadOnly MyTables As New List(Of Table)
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Table
            Get
                Return MyTables(Index)
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal TableName As String) As Table
            Get
                Dim Found = MyTables.Find(Function(t) String.Equals(t.Name, TableName, StringComparison.OrdinalIgnoreCase))
                If Found Is Nothing Then
                    Found = New Table(TableName)
                    MyTables.Add(Found)
                End If
                Return Found
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return MyTables.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator(Of Table) Implements IEnumerable(Of Table).GetEnumerator
            Return MyTables.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return MyTables.GetEnumerator()
        End Function
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    Public Class SortField
        Public Property Field As FieldDefinition
        Public Property SortDirection As CrystalDecisions.Shared.SortDirection
    End Class

    Public Class SortFields
        Private ReadOnly MyFields As New List(Of SortField)
        Default Public ReadOnly Property Item(ByVal Index As Integer) As SortField
            Get
                While MyFields.Count <= Index
                    MyFields.Add(New SortField)
                End While
                Return MyFields(Index)
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Public ReadOnly Property SortFields As New SortFields
    End Class

    Public Class ReportOptions
        Public Property EnableSaveDataWithReport As Boolean = True
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

    Public Class ReportDocument
        Implements IDisposable
        Public Property FileName As String = ""
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property ReportOptions As New ReportOptions
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property ParameterValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>
        ''' Crystal Reports opens and reads the report file here. This stub only records the name
        ''' and never checks the file.
        ''' </summary>
        Public Sub Load(ByVal ReportFileName As String)
            FileName = ReportFileName
        End Sub
        Public Sub SetParameterValue(ByVal ParameterName As String, ByVal Value As Object)
            ParameterValues(ParameterName) = Value
        End Sub
        ' A printer is a device: nothing is sent.
        Public Sub PrintToPrinter(ByVal Copies As Integer, ByVal Collated As Boolean, ByVal StartPage As Integer, ByVal EndPage As Integer)
        End Sub
        ''' <summary>
        ''' An empty body: Crystal Reports refreshes the report's data, and here nothing is
        ''' refreshed.
        ''' </summary>
        Public Sub Refresh()
        End Sub
        Public Sub Close()
        End Sub
        ''' <summary>
        ''' Empty, unlike Crystal Reports, which releases the loaded report here.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
        ' What the viewer shows in place of the rendered report.
        Public Function Describe(ByVal SelectionFormula As String) As String
            Dim Lines As New List(Of String) From {"Report: " & FileName, "Selection: " & SelectionFormula}
            For Each Pair In ParameterValues
                Lines.Add(Pair.Key & " = " & Convert.ToString(Pair.Value))
            Next
            Return String.Join(Environment.NewLine, Lines)
        End Function
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl
        Private ReadOnly ReportText As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill}
        Private MySource As Object
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property ShowGroupTreeButton As Boolean
        Private MySelection As String = ""
        Public Property ViewTimeSelectionFormula As String = ""
        Public Sub New()
            Controls.Add(ReportText)
        End Sub
        Public Property ReportSource As Object
            Get
                Return MySource
            End Get
            Set(ByVal value As Object)
                MySource = value
                RefreshReport()
            End Set
        End Property
        ' The forms set the selection after the report: the text shown follows it.
        Public Property SelectionFormula As String
            Get
                Return MySelection
            End Get
            Set(ByVal value As String)
                MySelection = value
                RefreshReport()
            End Set
        End Property
        ' The forms give parameters after the report too (Pending Box Info's Title): shown, the text is built again.
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible Then RefreshReport()
        End Sub
        Public Sub RefreshReport()
            Dim Doc = TryCast(MySource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            ReportText.Text = If(Doc Is Nothing, Convert.ToString(MySource), Doc.Describe(SelectionFormula))
        End Sub
        ''' <summary>
        ''' Crystal Reports prints the shown report from here. This stub's empty body sends nothing.
        ''' </summary>
        Public Sub PrintReport()
        End Sub
    End Class

End Namespace
