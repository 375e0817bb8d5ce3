' Stores and checks a marker value "lic" under a per-user registry key, opening the key writable
' and creating it when absent.
Imports Microsoft.Win32
Public Class cls_Registry : Inherits frm_Main
    Private regkey As RegistryKey
    Private reg_OpenSubKey As String = "Software\Microsoft\Hkscv"

    Public Sub prc_Regist_License()
        regkey = Registry.CurrentUser.OpenSubKey(reg_OpenSubKey, True)
        If regkey Is Nothing Then
            regkey = Registry.CurrentUser.CreateSubKey(reg_OpenSubKey)
        End If
        regkey.SetValue("lic", "lh")   ' license is hold
    End Sub

    Public Function fnc_IsLicenseHold() As Boolean

        regkey = Registry.CurrentUser.OpenSubKey(reg_OpenSubKey, True)
        If regkey Is Nothing Then
            regkey = Registry.CurrentUser.CreateSubKey(reg_OpenSubKey)
            ' A newly created key is seeded with an empty value, so the check below returns False
            ' until prc_Regist_License writes "lh".
            regkey.SetValue("lic", "")
        End If
        If regkey.GetValue("lic") = "lh" Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
