' Exposes cell A1 of a new workbook's active sheet as a read/write property.
Imports Microsoft.Office.Interop

Public Class Fred
    Dim MyBook As New Excel.Workbook
    ''' <summary>
    ''' Fixed at construction, so later sheet activation is not followed.
    ''' </summary>
    Dim MySheet As Excel.Worksheet = MyBook.ActiveSheet
    Public Property MyVal() As VariantType

        Get
            Return CType(MySheet.Cells(1, 1).Value, Integer)
        End Get
        Set(ByVal Value As VariantType)
            MySheet.Cells(1, 1) = Value
        End Set
    End Property
End Class
