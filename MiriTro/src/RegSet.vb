''' <summary>
''' One tuned DWORD value of the registry: the value called Name under BaseKeyName\SubKey, with
''' the value the program holds for it. A value of -3 means "not read yet": SetDescription then
''' loads what the registry holds. GetValueFunction gives -1 when the value is absent.
''' </summary>
Public Class RegSet
    Implements ICloneable

    Private _name As String
    Private _baseKeyName As String
    Private _subKey As String
    Private _nickName As String
    Private _value As Double
    Private _min, _max, _default As Double
    Private _description As String

    Public Sub New(ByVal name As String, ByVal baseKeyName As String, ByVal subKey As String, ByVal nickName As String, ByVal value As Double)
        _name = name
        _baseKeyName = baseKeyName
        _subKey = subKey
        _nickName = nickName
        _value = value
    End Sub

    Public Function GetName() As String
        Return _name
    End Function

    Public Function GetValue() As Double
        Return _value
    End Function

    Public Sub SetValue(ByVal value As Double)
        _value = value
    End Sub

    ''' <summary>
    ''' The value now in the registry, or -1 when the key or the value is absent.
    ''' </summary>
    Public Function GetValueFunction() As Double
        Dim value As Object = Registry.GetValue(_baseKeyName & "\" & _subKey, _name, Nothing)
        If value Is Nothing Then Return -1
        Return CDbl(value)
    End Function

    ''' <summary>
    ''' Writes value as a DWORD, creating the key when it is missing, and holds it.
    ''' </summary>
    Public Sub SaveValue(ByVal value As Double)
        Registry.SetValue(_baseKeyName & "\" & _subKey, _name, CInt(value), RegistryValueKind.DWord)
        _value = value
    End Sub

    ''' <summary>
    ''' Keeps the allowed range, the Windows default (-1: none) and the description, and loads the
    ''' registry's value into a setting that has not been read yet.
    ''' </summary>
    Public Sub SetDescription(ByVal min As Double, ByVal max As Double, ByVal [default] As Double, ByVal description As String)
        _min = min
        _max = max
        _default = [default]
        _description = description
        If _value = -3 Then _value = GetValueFunction()
    End Sub

    Public Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function
End Class

Partial Public Class DaldaDor
    ''' <summary>
    ''' The name of the subkey of rootName\keyPath whose default value is text, "" when none is.
    ''' </summary>
    Public Shared Function FindSubKeyName(ByVal rootName As String, ByVal keyPath As String, ByVal text As String) As String
        Dim key As RegistryKey = If(rootName = "HKEY_CURRENT_USER", Registry.CurrentUser, Registry.LocalMachine).OpenSubKey(keyPath)
        If key Is Nothing Then Return ""
        For Each name As String In key.GetSubKeyNames()
            If CStr(key.OpenSubKey(name).GetValue("")) = text Then Return name
        Next
        Return ""
    End Function
End Class
