' Stand-in for Excel and its interop assembly Microsoft.Office.Interop.Excel: no registry serves
' that assembly and Excel does not run here. It holds only the members that the program calls; a
' workbook keeps the cell values of its active sheet in memory.

Namespace Microsoft.Office.Interop.Excel

    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property ActiveWorkbook As New Workbook
    End Class

    Public Class Workbook
        Public ReadOnly Property Name As String = "Book1"
        Public ReadOnly Property ActiveSheet As New Worksheet
    End Class

    Public Class Worksheet
        Public ReadOnly Property Name As String = "Sheet1"
        Public ReadOnly Property Cells As New Range
    End Class

    ''' <summary>
    ''' The cells of a sheet, or one of them: Cells(row, column) hands out one cell as a Range and
    ''' writes a value to it; Value reads or writes the cell's value.
    ''' </summary>
    Public Class Range
        Private ReadOnly Values As Dictionary(Of Tuple(Of Integer, Integer), Object)
        Private ReadOnly Cell As Tuple(Of Integer, Integer)

        Public Sub New()
            Values = New Dictionary(Of Tuple(Of Integer, Integer), Object)
        End Sub

        Private Sub New(ByVal Values As Dictionary(Of Tuple(Of Integer, Integer), Object), ByVal Cell As Tuple(Of Integer, Integer))
            Me.Values = Values
            Me.Cell = Cell
        End Sub

        Default Public Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Object
            Get
                Return New Range(Values, Tuple.Create(RowIndex, ColumnIndex))
            End Get
            Set(ByVal value As Object)
                CType(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        ''' <summary>
        ''' A Range written as a value gives its own value, as Excel takes a range's default value.
        ''' </summary>
        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                Values.TryGetValue(Cell, v)
                Return v
            End Get
            Set(ByVal value As Object)
                If TypeOf value Is Range Then value = CType(value, Range).Value
                Values(Cell) = value
            End Set
        End Property
    End Class
End Namespace

Namespace Microsoft.Office.Interop

    ''' <summary>
    ''' Stand-in for GetObject, which finds no running program here. A file that imports
    ''' Microsoft.Office.Interop calls this one in place of Visual Basic's.
    ''' </summary>
    Public Module RunningObjects
        Private ReadOnly Running As New Dictionary(Of String, Object)

        ''' <summary>
        ''' With no path, hands out the one running instance of the class that CreateObject makes
        ''' for Class; with a path, hands on to Visual Basic's GetObject.
        ''' </summary>
        Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
            If PathName IsNot Nothing Then Return Global.Microsoft.VisualBasic.Interaction.GetObject(PathName, [Class])
            If Not Running.ContainsKey([Class]) Then Running([Class]) = Global.Microsoft.VisualBasic.Interaction.CreateObject([Class])
            Return Running([Class])
        End Function
    End Module
End Namespace
