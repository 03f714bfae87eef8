' Stand-in for Microsoft.Office.Interop.Excel: Excel is a host program that can't be had here.
' A plain stand-in written from the program's callers: workbooks and sheets keep the values and
' formats the program writes in memory; a chart's Export writes a blank picture. Nothing is shown.
' CreateObject("Excel.Application") finds Application through its ProgId (there is no COM here).
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    ' An optional argument left out, as Nothing or as Type.Missing (which callers pass to skip one).
    Friend Module Arguments
        Friend Function Omitted(ByVal Value As Object) As Boolean
            Return Value Is Nothing OrElse TypeOf Value Is System.Reflection.Missing
        End Function
    End Module

    Public Enum XlWindowState
        xlMaximized = -4137
        xlMinimized = -4140
        xlNormal = -4143
    End Enum
    Public Enum XlHAlign
        xlHAlignCenter = -4108
        xlHAlignRight = -4152
        xlHAlignLeft = -4131
    End Enum
    Public Enum XlVAlign
        xlVAlignCenter = -4108
    End Enum
    Public Enum Constants
        xlCenter = -4108
    End Enum
    Public Enum XlBorderWeight
        xlThin = 2
        xlMedium = -4138
        xlThick = 4
    End Enum
    Public Enum XlBordersIndex
        xlEdgeBottom = 9
    End Enum
    Public Enum XlLineStyle
        xlContinuous = 1
        xlDouble = -4119
    End Enum
    Public Enum XlAxisType
        xlCategory = 1
        xlValue = 2
    End Enum
    Public Enum XlAxisGroup
        xlPrimary = 1
    End Enum
    Public Enum XlChartType
        xlArea = 1
        xlLine = 4
        xlPie = 5
        xlColumnStacked = 52
        xlAreaStacked = 76
        xl3DColumn = -4100
    End Enum
    Public Enum XlChartLocation
        xlLocationAsObject = 2
    End Enum
    Public Enum XlLegendPosition
        xlLegendPositionBottom = -4107
    End Enum
    Public Enum XlRowCol
        xlColumns = 2
    End Enum

    <ProgId("Excel.Application"), ComVisible(True)>
    Public Class Application
        Public Property Visible As Boolean
        Public Property UserControl As Boolean
        Public Property DisplayAlerts As Boolean = True
        Public Property WindowState As XlWindowState = XlWindowState.xlNormal
        Public ReadOnly Property Workbooks As New Workbooks
        ''' <summary>
        ''' Quit does nothing in this stub; in Excel it closes the application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly Books As New List(Of Workbook)
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim Book As New Workbook
            Books.Add(Book)
            Return Book
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return Books.Count
            End Get
        End Property
    End Class

    Public Class Workbook
        Inherits _Workbook
    End Class

    Public Class _Workbook
        Public ReadOnly Property Worksheets As New List(Of Worksheet)
        Public ReadOnly Property Charts As New Charts
        Public Sub New()
            Worksheets.Add(New Worksheet With {.Parent = Me})
        End Sub
        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return Worksheets(0)
            End Get
        End Property
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
        End Sub
    End Class

    Public Class Worksheet
        Inherits _Worksheet
    End Class

    Public Class Charts
        Public Function Add() As Chart
            ' In Excel this adds a chart sheet to the workbook; here the chart has no owner and is
            ' kept nowhere, so its Export draws a 480 by 288 picture.
            Return New Chart(Nothing)
        End Function
    End Class

    Public Class Shape
        Public Property Top As Double
        Public Property Left As Double
    End Class

    Public Class Shapes
        Private ReadOnly Items As New Dictionary(Of String, Shape)
        Default Public ReadOnly Property Item(ByVal Name As Object) As Shape
            Get
                ' An unknown name gives a new shape here, while Excel raises an error for a shape
                ' that is not on the sheet.
                If Not Items.ContainsKey(CStr(Name)) Then Items(CStr(Name)) = New Shape
                Return Items(CStr(Name))
            End Get
        End Property
    End Class

    Public Class _Worksheet
        ' Cell values, keyed by row and column (both from 1).
        Friend ReadOnly Values As New Dictionary(Of Point, Object)
        Private ReadOnly Charts As New ChartObjects
        Public Property Name As String = "Sheet1"
        Public Property Parent As _Workbook
        Public ReadOnly Property Shapes As New Shapes
        Public ReadOnly Property Rows(ByVal Index As Object) As Range
            Get
                Return New Range(Me, CInt(Index), 1, 1, 16384)
            End Get
        End Property
        Public ReadOnly Property Columns(ByVal Index As Object) As Range
            Get
                Return New Range(Me, 1, CInt(Index), 1048576, 1)
            End Get
        End Property
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, 1048576, 16384)
            End Get
        End Property
        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Get
                Dim Corners = CStr(Cell1).Split(":"c)
                Dim First = ParseAddress(Corners(0))
                Dim Last = If(Cell2 IsNot Nothing, ParseAddress(CStr(Cell2)), ParseAddress(Corners(Corners.Length - 1)))
                Return New Range(Me, First.Y, First.X, Last.Y - First.Y + 1, Last.X - First.X + 1)
            End Get
        End Property
        Public Function ChartObjects(Optional ByVal Index As Object = Nothing) As Object
            If Omitted(Index) Then Return Charts
            Return Charts.Item(CInt(Index))
        End Function
        ' "B12" gives column 2 (X) and row 12 (Y).
        Private Shared Function ParseAddress(ByVal Address As String) As Point
            Dim Col = 0, Pos = 0
            Address = Address.Replace("$", "").ToUpperInvariant()
            While Pos < Address.Length AndAlso Char.IsLetter(Address(Pos))
                Col = Col * 26 + (AscW(Address(Pos)) - AscW("A"c) + 1)
                Pos += 1
            End While
            Return New Point(Col, CInt(Address.Substring(Pos)))
        End Function
    End Class

    Public Class Font
        Public Property Bold As Boolean
        Public Property Italic As Boolean
        Public Property Size As Double = 11
        Public Property Name As String = "Calibri"
        Public Property ColorIndex As Integer
    End Class

    Public Class Interior
        Public Property ColorIndex As Integer
        Public Property Color As Integer
    End Class

    Public Class Borders
        Public Property Weight As Object
        Public Property LineStyle As Object
        ''' <summary>
        ''' Every edge gives back the same object here, so a weight or line style set on one edge is
        ''' set on all, unlike Excel, where each edge has its own.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As XlBordersIndex) As Borders
            Get
                Return Me
            End Get
        End Property
    End Class

    Public Class Range
        Private ReadOnly Sheet As _Worksheet
        Private ReadOnly Row, Col, Rows, Cols As Integer
        ''' <summary>
        ''' Each Range gets fresh Font, Interior and Borders objects, and the sheet keeps only
        ''' values. Formats set through one Range are not seen by the next one made for the same
        ''' cells, whereas Excel applies them to the cells.
        ''' </summary>
        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Interior As New Interior
        Public ReadOnly Property Borders As New Borders
        Public Property HorizontalAlignment As Object
        Public Property VerticalAlignment As Object
        Public Property NumberFormat As Object
        Public Property Orientation As Object
        Public Property WrapText As Boolean
        Public Property ColumnWidth As Object
        Public Property MergeCells As Boolean
        Public Property Top As Double
        Public Property Left As Double
        Friend Sub New(ByVal OnSheet As _Worksheet, ByVal FirstRow As Integer, ByVal FirstCol As Integer, ByVal RowCount As Integer, ByVal ColCount As Integer)
            Sheet = OnSheet : Row = FirstRow : Col = FirstCol : Rows = RowCount : Cols = ColCount
        End Sub
        ' A cell of the block; assigning to it, as Cells(r, c) = x does, sets that cell's value.
        Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
            Get
                Return New Range(Sheet, Row + CInt(RowIndex) - 1, Col + If(ColumnIndex Is Nothing, 0, CInt(ColumnIndex) - 1), 1, 1)
            End Get
            Set(ByVal NewValue As Object)
                Dim Cell As Range = Item(RowIndex, ColumnIndex)
                Cell.Value = If(TypeOf NewValue Is Range, CType(NewValue, Range).Value, NewValue)
            End Set
        End Property
        Public ReadOnly Property Resize(Optional ByVal RowSize As Object = Nothing, Optional ByVal ColumnSize As Object = Nothing) As Range
            Get
                Return New Range(Sheet, Row, Col, If(Omitted(RowSize), Rows, CInt(RowSize)), If(Omitted(ColumnSize), Cols, CInt(ColumnSize)))
            End Get
        End Property
        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Sheet, 1, Col, 1048576, Cols)
            End Get
        End Property
        ' One cell gives its value; a block is set cell by cell from a value or a 2-D array.
        Public Property Value As Object
            Get
                ' A block answers with its top-left cell only, where Excel gives a 2-D array of
                ' the block's values.
                Dim Found As Object = Nothing
                Sheet.Values.TryGetValue(New Point(Col, Row), Found)
                Return Found
            End Get
            Set(ByVal NewValue As Object)
                Dim Block = TryCast(NewValue, Array)
                For r = 0 To Rows - 1
                    For c = 0 To Cols - 1
                        If Block IsNot Nothing AndAlso Block.Rank = 2 Then
                            Sheet.Values(New Point(Col + c, Row + r)) = Block.GetValue(r + Block.GetLowerBound(0), c + Block.GetLowerBound(1))
                        Else
                            Sheet.Values(New Point(Col + c, Row + r)) = NewValue
                        End If
                    Next
                Next
            End Set
        End Property
        Public Property Formula As Object
            Get
                ' The formula is kept as given and handed back as the value, while Excel works it
                ' out and Value then gives the result.
                Return Value
            End Get
            Set(ByVal NewValue As Object)
                Value = NewValue
            End Set
        End Property
        Public Sub Merge(Optional ByVal Across As Object = Nothing)
            MergeCells = True
        End Sub
        Public Sub AutoFit()
        End Sub
        Public Sub [Select]()
        End Sub
    End Class

    Public Class ChartObjects
        Private ReadOnly Items As New List(Of ChartObject)
        ''' <summary>
        ''' Left and Top are dropped here; only the size is kept, and it sets the size of the
        ''' exported picture.
        ''' </summary>
        Public Function Add(ByVal Left As Double, ByVal Top As Double, ByVal Width As Double, ByVal Height As Double) As ChartObject
            Dim Item As New ChartObject With {.Width = Width, .Height = Height}
            Items.Add(Item)
            Return Item
        End Function
        Default Public ReadOnly Property Item(ByVal Index As Integer) As ChartObject
            Get
                Return Items(Index - 1)
            End Get
        End Property
    End Class

    Public Class ChartObject
        Public Property Width As Double
        Public Property Height As Double
        Public ReadOnly Property Chart As New Chart(Me)
    End Class

    Public Class ChartTitle
        Public Property Text As String
    End Class

    Public Class Legend
        Public Property Position As XlLegendPosition
        Public Property Shadow As Boolean
    End Class

    Public Class Axis
        Public Property HasTitle As Boolean
        Public Property HasMajorGridlines As Boolean
        Public Property CrossesAt As Object
        Public ReadOnly Property AxisTitle As New ChartTitle
    End Class

    Public Class Series
        Public Property Name As String
        Public Property XValues As Object
        Public Property Values As Object
    End Class

    Public Class Chart
        Private ReadOnly Owner As ChartObject
        Private ReadOnly AxisList As New Dictionary(Of XlAxisType, Axis)
        Public Property ChartType As XlChartType
        Public Property ChartStyle As Object
        Public Property HasTitle As Boolean
        Public Property HasLegend As Boolean
        Public ReadOnly Property ChartTitle As New ChartTitle
        Public ReadOnly Property Legend As New Legend
        Public Property Source As Range
        Private ReadOnly SeriesList As New List(Of Series)
        Public Sub ChartWizard(Optional ByVal Source As Object = Nothing, Optional ByVal Gallery As Object = Nothing, Optional ByVal Format As Object = Nothing, Optional ByVal PlotBy As Object = Nothing)
            Me.Source = TryCast(Source, Range)
            If Gallery IsNot Nothing Then ChartType = CType(Gallery, XlChartType)
        End Sub
        Public Function SeriesCollection(ByVal Index As Object) As Object
            While SeriesList.Count < CInt(Index)
                SeriesList.Add(New Series)
            End While
            Return SeriesList(CInt(Index) - 1)
        End Function
        ''' <summary>
        ''' Location does nothing here; in Excel it moves the chart onto a sheet.
        ''' </summary>
        Public Sub Location(ByVal Where As XlChartLocation, Optional ByVal Name As Object = Nothing)
        End Sub
        Friend Sub New(ByVal Parent As ChartObject)
            Owner = Parent
        End Sub
        Public Sub SetSourceData(ByVal Source As Range, Optional ByVal PlotBy As Object = Nothing)
            Me.Source = Source
        End Sub
        Public Function Axes(ByVal Type As XlAxisType, Optional ByVal AxisGroup As XlAxisGroup = XlAxisGroup.xlPrimary) As Axis
            If Not AxisList.ContainsKey(Type) Then AxisList(Type) = New Axis
            Return AxisList(Type)
        End Function
        ' Drawing the chart is Excel's work: the picture written is a blank one of the chart's size,
        ' white as Excel's chart area. It is written through a managed stream, which finds the file
        ' where the program reads it.
        Public Function Export(ByVal Filename As String, Optional ByVal FilterName As Object = Nothing, Optional ByVal Interactive As Object = Nothing) As Boolean
            Using Picture As New Bitmap(If(Owner Is Nothing, 480, Math.Max(1, CInt(Owner.Width))), If(Owner Is Nothing, 288, Math.Max(1, CInt(Owner.Height)))), Canvas As Graphics = Graphics.FromImage(Picture), Stream As New IO.FileStream(Filename, IO.FileMode.Create)
                Canvas.Clear(Color.White)
                Picture.Save(Stream, Imaging.ImageFormat.Png)
            End Using
            Return True
        End Function
    End Class

End Namespace
