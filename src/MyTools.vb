' Attaches to a running Excel to report the active workbook's name, and holds a string whose reads
' are trimmed to six characters.
Imports Microsoft.Office.Interop

Friend Class MyTools

    Dim MyVal As String = "Freddy x"

    Public Function ChangeWindow() As String
        Dim xlApp As Excel.Application
        Dim wb As Excel.Workbook
        Dim sRet As String

        Try
            xlApp = GetObject(, "Excel.Application")
            If Err.Number = 0 Then
            Else
                MsgBox("not running")
            End If
            xlApp.Visible = True
            wb = xlApp.ActiveWorkbook
            sRet = wb.Name
        Catch ex As Exception
            ' Any failure, including no running Excel or no open workbook, returns "err" after
            ' showing the error text.
            sRet = "err"
            MsgBox(Err.Description)
        End Try


        Return sRet

    End Function


    Public Property Test() As String
        Get
            MsgBox(MyVal)
            If MyVal = "" Then
                MyVal = "freddy flintstone"
            End If
            ' Left returns at most six characters, so the initial "Freddy x" reads back as
            ' "Freddy" and shorter values come back whole.
            Return Left(MyVal, 6)
        End Get
        Set(ByVal value As String)
            MyVal = value
        End Set
    End Property


End Class
