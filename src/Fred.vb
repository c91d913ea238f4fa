Imports Microsoft.Office.Interop

Public Class Fred
    Dim xl As New Excel.Workbook
    Dim MyS As Excel.Worksheet = xl.ActiveSheet
    ''' <summary>
    ''' Reads and writes A1, the first cell of the workbook's active sheet.
    ''' </summary>
    Public Property MyVal() As VariantType

        Get
            Return CType(MyS.Cells(1, 1).Value, Integer)
        End Get
        Set(ByVal Value As VariantType)
            MyS.Cells(1, 1) = Value
        End Set
    End Property
End Class
