' Reads and writes single values in the Windows registry, by default under the current user's
' settings path. LoadSetting falls back to the caller's default whenever the key or value is
' missing, or when the value does not fit the default's kind. SaveSetting writes a string, a DWORD
' or a new subkey, depending on which optional argument is filled.
Option Explicit On

Imports Microsoft.Win32
Imports System

Public Class RegistryFunctions

    Public Shared Function LoadSetting(ByVal Key As String, ByVal DefaultValue As Object, Optional ByVal RegistryPath As String = "Software\Image Converter & Resizer\Settings", Optional ByVal ClassesRoot As Boolean = False) As Object
        Dim SettingValue As Object
        Try
            Dim RegKey As RegistryKey
            If ClassesRoot = True Then
                RegKey = Registry.ClassesRoot.OpenSubKey(RegistryPath, False)
            Else
                RegKey = Registry.CurrentUser.OpenSubKey(RegistryPath, False)
            End If
            Try
                ' If the key path is missing, RegKey is Nothing, and the call throws into the
                ' inner Catch, which returns the default.
                SettingValue = RegKey.GetValue(Key, DefaultValue)
            Catch
                SettingValue = DefaultValue
                Return SettingValue
            End Try
            ' The default's form decides the check. For example, default "5" with stored "abc"
            ' returns "5", while a numeric stored value is returned as read, without conversion.
            ' Default "True" with stored "yes" fails CBool and returns "True".
            If IsNumeric(CStr(DefaultValue)) Then
                If Not IsNumeric(CStr(SettingValue)) Then
                    SettingValue = DefaultValue
                End If
            ElseIf DefaultValue = "True" Or DefaultValue = "False" Then
                Try
                    SettingValue = CBool(SettingValue)
                Catch
                    SettingValue = DefaultValue
                End Try
            End If
            ' An exception from Close, or from anything else in the outer Try, also yields
            ' DefaultValue.
            RegKey.Close()
        Catch
            SettingValue = DefaultValue
        End Try
        Return SettingValue
    End Function

    Public Shared Sub SaveSetting(ByVal Key As String, Optional ByVal StringValue As String = "", Optional ByVal DWORDValue As Integer = 0, Optional ByVal CreateSubKey As String = "", Optional ByVal RegistryPath As String = "Software\Image Converter & Resizer\Settings", Optional ByVal ClassesRoot As Boolean = False, Optional ByVal LocalMachine As Boolean = False)
        Dim RegKey As RegistryKey
        ' These two lines ensure the fixed settings path exists under the current user, whatever
        ' RegistryPath is. They sit outside the Try, so an exception here reaches the caller.
        RegKey = Registry.CurrentUser.OpenSubKey("Software", True)
        RegKey.CreateSubKey("Image Converter & Resizer\Settings")
        Try
            If ClassesRoot = True Then
                RegKey = Registry.ClassesRoot.OpenSubKey(RegistryPath, True)
            ElseIf LocalMachine = True Then
                RegKey = Registry.LocalMachine.OpenSubKey(RegistryPath, True)
            Else
                RegKey = Registry.CurrentUser.OpenSubKey(RegistryPath, True)
            End If
            ' A non-empty CreateSubKey only creates that subkey and writes no value.
            If CreateSubKey <> "" Then
                RegKey.CreateSubKey(CreateSubKey)
            Else
                ' An empty StringValue stores DWORDValue instead, so an empty string cannot be
                ' saved as a string value.
                If StringValue <> "" Then
                    RegKey.SetValue(Key, StringValue)
                Else
                    RegKey.SetValue(Key, DWORDValue)
                End If
            End If
            ' Any failure inside the Try, such as a missing key leaving RegKey as Nothing, is
            ' caught and ignored.
            RegKey.Close()
        Catch
        End Try
    End Sub

End Class
