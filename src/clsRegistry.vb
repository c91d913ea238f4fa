''' <summary>
''' Reads and writes two string settings in the current user's VPro\Diagnostic registry key. Getters
''' read the registry directly, and setters create the subkey before storing.
''' </summary>
Public Class clsRegistry
    Private Const strApp As String = "VPro07"

    Private Const MyKey As String = "HKEY_CURRENT_USER\VPro\Diagnostic"

    ''' <summary>
    ''' Shared by both properties; holds whichever value was last read or written.
    ''' </summary>
    Private PropVal As String

    Public Property DiffPresGreater() As String
        Get
            PropVal = My.Computer.Registry.GetValue(MyKey, "DiffPresGreater", Nothing)
            Return PropVal
        End Get
        Set(ByVal Value As String)
            My.Computer.Registry.CurrentUser.CreateSubKey("VPro\Diagnostic").Close()
            My.Computer.Registry.SetValue(MyKey, "DiffPresGreater", Value)
            PropVal = Value

        End Set
    End Property

    Public Property DiffPresLess() As String
        Get
            ' When the value name is absent, 39 comes back as the string "39".
            PropVal = My.Computer.Registry.GetValue(MyKey, "DiffPresLess", 39)
            Return PropVal
        End Get
        Set(ByVal Value As String)
            My.Computer.Registry.CurrentUser.CreateSubKey("VPro\Diagnostic").Close()
            My.Computer.Registry.SetValue(MyKey, "DiffPresLess", Value)
            PropVal = Value

        End Set
    End Property
End Class
