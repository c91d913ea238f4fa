''' <summary>
''' One test per job of the dialog "Diagnostic Rules and Parameters", clicked as a user would.
''' Each leaves HKEY_CURRENT_USER\VPro\Diagnostic as it found it.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Registry.GetValue needs the root named; the other calls take paths under CurrentUser.
    ''' </summary>
    Private Const MyKey As String = "HKEY_CURRENT_USER\VPro\Diagnostic"
    ''' <summary>
    ''' xUnit builds a new instance per test, so these record the registry as each test finds it.
    ''' </summary>
    Private ReadOnly HadVPro As Boolean = Registry.CurrentUser.OpenSubKey("VPro") IsNot Nothing
    Private ReadOnly HadKey As Boolean = Registry.CurrentUser.OpenSubKey("VPro\Diagnostic") IsNot Nothing
    ''' <summary>
    ''' Nothing when the key or the value is absent, which Restore takes as a cue to delete.
    ''' </summary>
    Private ReadOnly Greater As Object = Registry.GetValue(MyKey, "DiffPresGreater", Nothing)
    Private ReadOnly Less As Object = Registry.GetValue(MyKey, "DiffPresLess", Nothing)
    Private ReadOnly Dialog As New frmDiagnosticRules

    Public Sub Dispose() Implements IDisposable.Dispose
        Dialog.Dispose()
        ' Removes only what the test could have created: VPro if new, else Diagnostic if new, else
        ' restores the two values.
        If Not HadVPro Then
            Registry.CurrentUser.DeleteSubKeyTree("VPro", False)
        ElseIf Not HadKey Then
            Registry.CurrentUser.DeleteSubKeyTree("VPro\Diagnostic", False)
        Else
            Restore("DiffPresGreater", Greater)
            Restore("DiffPresLess", Less)
        End If
    End Sub

    Private Shared Sub Restore(ByVal name As String, ByVal value As Object)
        Using key = Registry.CurrentUser.OpenSubKey("VPro\Diagnostic", True)
            If value Is Nothing Then key.DeleteValue(name, False) Else key.SetValue(name, value)
        End Using
    End Sub

    ''' <summary>
    ''' Runs a click with the dialog shown. A timer on this thread reads and closes each message
    ''' box that the click shows, and types the answer into each input box, noted by its prompt.
    ''' </summary>
    Private Function Shown(ByVal click As Action, Optional ByVal answer As String = "") As List(Of String)
        Dim seen As New List(Of String)
        Dim closed As New HashSet(Of Form)
        ' A Windows Forms timer ticks on this thread, so it runs inside the message loop of each
        ' modal box the click opens.
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each box In Application.OpenForms.OfType(Of Form)().ToList()
                                       ' closed.Add is false for a box already answered, so a box
                                       ' still open between ticks is not recorded twice.
                                       If Not box.Modal OrElse Not closed.Add(box) Then Continue For
                                       Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                       ' Other modal forms count as input boxes: the one TextBox
                                       ' gets the answer, and the one Label's prompt is recorded.
                                       If text Is Nothing Then
                                           box.Controls.OfType(Of TextBox)().Single().Text = answer
                                           seen.Add(box.Controls.OfType(Of Label)().Single().Text)
                                       Else
                                           seen.Add(text.GetValue(box))
                                       End If
                                       ' Setting DialogResult on a modal form closes it and
                                       ' returns control to the click.
                                       box.DialogResult = DialogResult.OK
                                   Next
                               End Sub
            t.Start()
            Dialog.Show()
            ' The click runs synchronously, so when it returns every box it showed has been
            ' handled, in order.
            click()
        End Using
        Return seen
    End Function

    ''' <summary>
    ''' GetObject without a path keeps one instance per class, so calls share it.
    ''' </summary>
    Private Shared Function RunningExcel() As Microsoft.Office.Interop.Excel.Application
        Return Microsoft.Office.Interop.GetObject(, "Excel.Application")
    End Function

    <Fact>
    Public Sub StartOpensTheDialogAndOkOrCancelEndsTheProgram()
        For Each result In {DialogResult.OK, DialogResult.Cancel}
            ' The tick handler's For Each assigns this variable, leaving the dialog to check after
            ' Run.
            Dim main As frmDiagnosticRules = Nothing
            Using t As New Timer With {.Interval = 50}
                AddHandler t.Tick, Sub()
                                       ' ToList copies the open forms first, as the click closes
                                       ' one while the list is walked.
                                       For Each main In Application.OpenForms.OfType(Of frmDiagnosticRules)().ToList()
                                           If result = DialogResult.OK Then main.OK_Button.PerformClick() Else main.Cancel_Button.PerformClick()
                                       Next
                                   End Sub
                t.Start()
                ' Run blocks in its message loop until the main form closes.
                Call New Global.VProDiagnostic.My.MyApplication().Run({})
            End Using
            Assert.Equal("Diagnostic Rules and Parameters", main.Text)
            Assert.Equal(result, main.DialogResult)
            Assert.True(main.IsDisposed)
        Next
    End Sub

    <Fact>
    Public Sub SetWritesDiffPresGreaterOrThreeWhenEmptyAndReadShowsIt()
        Dialog.TextBox1.Text = "12"
        Assert.Empty(Shown(AddressOf Dialog.btnSet.PerformClick))
        Assert.Equal("12", Registry.GetValue(MyKey, "DiffPresGreater", Nothing))
        Assert.Equal({"12"}, Shown(AddressOf Dialog.btnRead.PerformClick))
        ' With the box empty, Set stores 3, as the next Read shows.
        Dialog.TextBox1.Text = ""
        Shown(AddressOf Dialog.btnSet.PerformClick)
        Assert.Equal({"3"}, Shown(AddressOf Dialog.btnRead.PerformClick))
    End Sub

    <Fact>
    Public Sub Set2WritesDiffPresLessAndRead2ShowsItOr39WhenAbsent()
        ' CreateSubKey makes sure the key exists so the delete can run; False ignores an already
        ' absent value.
        Registry.CurrentUser.CreateSubKey("VPro\Diagnostic").DeleteValue("DiffPresLess", False)
        Assert.Equal({"39"}, Shown(AddressOf Dialog.btnRead2.PerformClick))
        Dialog.TextBox1.Text = "7"
        Assert.Empty(Shown(AddressOf Dialog.btnSet2.PerformClick))
        Assert.Equal("7", Registry.GetValue(MyKey, "DiffPresLess", Nothing))
        Assert.Equal({"7"}, Shown(AddressOf Dialog.btnRead2.PerformClick))
    End Sub

    <Fact>
    Public Sub Temp1ShowsFreddyThenTheFirstSixCharactersOfTheAnswer()
        ' With answer abcdefgh the last box shows abcdef; with an empty answer it shows freddy.
        Assert.Equal({"Freddy x", "Freddy", "Enter a string", "abcdefgh", "abcdef"}, Shown(AddressOf Dialog.btnTemp1.PerformClick, "abcdefgh"))
        Assert.Equal({"Freddy x", "Freddy", "Enter a string", "", "freddy"}, Shown(AddressOf Dialog.btnTemp1.PerformClick, ""))
    End Sub

    <Fact>
    Public Sub ReadCellShowsTheWorkbookAndSheetAndWritesFredToA1AndB2()
        Assert.Equal({"Book1", "Sheet1"}, Shown(AddressOf Dialog.btnReadCell.PerformClick))
        Dim sheet As Microsoft.Office.Interop.Excel.Worksheet = RunningExcel().ActiveWorkbook.ActiveSheet
        ' Cells(1, 1) is A1 and Cells(2, 2) is B2.
        Assert.Equal("Fred", sheet.Cells(1, 1).Value)
        Assert.Equal("Fred", sheet.Cells(2, 2).Value)
    End Sub

    <Fact>
    Public Sub ChangeWindowReturnsTheActiveWorkbooksName()
        Dim name As String = Nothing
        Assert.Empty(Shown(Sub() name = New MyTools().ChangeWindow()))
        Assert.Equal(RunningExcel().ActiveWorkbook.Name, name)
    End Sub

    <Fact>
    Public Sub FredMyValReadsBackTheValueSetInA1()
        Dim f As New Fred
        ' Two values are written and read back, so a fixed return would fail.
        f.MyVal = VariantType.String
        Assert.Equal(VariantType.String, f.MyVal)
        f.MyVal = VariantType.Double
        Assert.Equal(VariantType.Double, f.MyVal)
    End Sub
End Class
