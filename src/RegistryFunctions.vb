Option Explicit On

Imports Microsoft.Win32
Imports System

Public Class RegistryFunctions

    ''' <summary>
    ''' Returns DefaultValue when the key path or value is missing, or when any read fails.
    ''' </summary>
    Public Shared Function LoadSetting(ByVal Key As String, ByVal DefaultValue As Object, Optional ByVal RegistryPath As String = "Software\Image Converter & Resizer\Settings", Optional ByVal ClassesRoot As Boolean = False) As Object
        Dim TempKey As Object
        Try
            Dim ddd As RegistryKey
            If ClassesRoot = True Then
                ddd = Registry.ClassesRoot.OpenSubKey(RegistryPath, False)
            Else
                ddd = Registry.CurrentUser.OpenSubKey(RegistryPath, False)
            End If
            Try
                ' If the key path is missing, ddd is Nothing, and the call throws into the
                ' inner Catch, which returns the default.
                TempKey = ddd.GetValue(Key, DefaultValue)
            Catch
                TempKey = DefaultValue
                Return TempKey
            End Try
            ' For a numeric default, a stored value that is not numeric is replaced by the
            ' default.
            If IsNumeric(CStr(DefaultValue)) Then
                If Not IsNumeric(CStr(TempKey)) Then
                    TempKey = DefaultValue
                End If
            ElseIf DefaultValue = "True" Or DefaultValue = "False" Then
                Try
                    TempKey = CBool(TempKey)
                Catch
                    TempKey = DefaultValue
                End Try
            End If
            ddd.Close()
        Catch
            TempKey = DefaultValue
        End Try
        Return TempKey
    End Function

    ''' <summary>
    ''' Writes one value, or creates one subkey, under the chosen root; the chosen path must
    ''' already exist.
    ''' </summary>
    Public Shared Sub SaveSetting(ByVal Key As String, Optional ByVal StringValue As String = "", Optional ByVal DWORDValue As Integer = 0, Optional ByVal CreateSubKey As String = "", Optional ByVal RegistryPath As String = "Software\Image Converter & Resizer\Settings", Optional ByVal ClassesRoot As Boolean = False, Optional ByVal LocalMachine As Boolean = False)
        Dim ddd As RegistryKey
        ' Runs outside the Try, so it always ensures the default settings path exists under
        ' the current user, and a failure here reaches the caller.
        ddd = Registry.CurrentUser.OpenSubKey("Software", True)
        ddd.CreateSubKey("Image Converter & Resizer\Settings")
        Try
            If ClassesRoot = True Then
                ddd = Registry.ClassesRoot.OpenSubKey(RegistryPath, True)
            ElseIf LocalMachine = True Then
                ddd = Registry.LocalMachine.OpenSubKey(RegistryPath, True)
            Else
                ddd = Registry.CurrentUser.OpenSubKey(RegistryPath, True)
            End If
            ' When CreateSubKey is given, only the subkey is created and no value is written.
            If CreateSubKey <> "" Then
                ddd.CreateSubKey(CreateSubKey)
            Else
                ' An empty StringValue writes DWORDValue as an integer instead, so an empty
                ' string can never be stored.
                If StringValue <> "" Then
                    ddd.SetValue(Key, StringValue)
                Else
                    ddd.SetValue(Key, DWORDValue)
                End If
            End If
            ' Any failure in this block is swallowed, including a missing path under the
            ' chosen root.
            ddd.Close()
        Catch
        End Try
    End Sub

End Class
