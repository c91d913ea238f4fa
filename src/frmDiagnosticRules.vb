' Dialog that stores and reads two values, DiffPresGreater and DiffPresLess, through clsRegistry,
' and also exercises Excel and MyTools. Each set or read button creates its own clsRegistry, moves
' one value between TextBox1 or a message box and one property, and then drops the object. As a
' result, the form keeps no state between clicks. OK and Cancel set DialogResult before closing so
' the caller of ShowDialog learns which button was pressed.
Imports Microsoft.Office.Interop

Public Class frmDiagnosticRules

    Private Sub frmDiagnosticRules_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' DialogResult is set before Close so that ShowDialog returns OK to the code that opened
        ' the dialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes DiffPresGreater on a new clsRegistry. An empty text box never reaches
    ''' DiffPresGreater; "3" is written in its place.
    ''' </summary>
    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        Dim v As String
        Dim clsR As clsRegistry
        clsR = New clsRegistry
        v = TextBox1.Text
        If v <> "" Then
            clsR.DiffPresGreater = v
        Else
            clsR.DiffPresGreater = "3"
        End If

        clsR = Nothing

    End Sub
    ''' <summary>
    ''' Same as btnSet, but for DiffPresLess. An empty text box again stores "3".
    ''' </summary>
    Private Sub btnSet2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet2.Click
        Dim v As String
        Dim clsR As clsRegistry
        clsR = New clsRegistry
        ' Reads the same TextBox1 as btnSet, so both properties take their value from one box.
        v = TextBox1.Text
        If v <> "" Then
            clsR.DiffPresLess = v
        Else
            clsR.DiffPresLess = "3"
        End If

        clsR = Nothing
    End Sub
    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        Dim v As String
        Dim clsR As clsRegistry
        clsR = New clsRegistry
        ' A fresh clsRegistry is used, so the message shows whatever that class yields for
        ' DiffPresGreater rather than anything held by this form.
        v = clsR.DiffPresGreater
        MsgBox(v)
        clsR = Nothing

    End Sub
    Private Sub btnRead2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead2.Click
        Dim v As String
        Dim clsR As clsRegistry
        clsR = New clsRegistry
        v = clsR.DiffPresLess
        MsgBox(v)
        clsR = Nothing
    End Sub

    Private Sub btnReadCell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadCell.Click
        Dim v As String
        Dim va As String
        Dim xlApp As Excel.Application
        Dim wb As Excel.Workbook
        Dim ws As Excel.Worksheet

        Try
            ' GetObject with no path attaches to an Excel instance that is already running. When
            ' that fails, the Catch block shows the error description.
            xlApp = GetObject(, "Excel.Application")
            v = ""
            va = "Fred"
            If Err.Number = 0 Then
            Else
                MsgBox("not running")
            End If
            xlApp.Visible = True
            wb = xlApp.ActiveWorkbook
            MsgBox(wb.Name)
            ws = wb.ActiveSheet
            MsgBox(ws.Name)
            ' Writes "Fred" into A1 of the active sheet, then sets B2 from A1.
            ws.Cells(1, 1) = va
            ws.Cells(2, 2) = ws.Cells(1, 1)

            If v <> "" Then
                MsgBox(v)
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
            Err.Clear()
        End Try
    End Sub

    Private Sub btnTemp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTemp1.Click


        Dim tms As MyTools
        Dim x As String
        tms = New MyTools()
        ' The Test getter first shows its stored text in its own message box, so each read here
        ' pops two messages. The first read returns "Freddy".
        MsgBox(tms.Test)
        x = InputBox("Enter a string", "Test")
        ' If the user cancels or leaves the box blank, an empty string is stored. The next read
        ' then shows an empty message, substitutes "freddy flintstone", and returns "freddy".
        tms.Test = x
        MsgBox(tms.Test)

    End Sub
End Class
