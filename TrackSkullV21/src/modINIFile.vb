' Reads and writes INI key values through the Windows profile API, resolving every file name
' against the shared per-user folder path. ReadKey returns the text the API copied, or "0" when
' the section or key is missing; WriteKey passes its value straight through.
Imports System
Imports System.Runtime.InteropServices.Marshal
Module modINIFile
    Declare Auto Function GetPrivateProfileString Lib "kernel32" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function WritePrivateProfileStringA Lib "kernel32.dll" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' Drops the version folder, keeping the trailing separator (a backslash on Windows), so every
    ''' version shares one folder; Replace then renames the company folder.
    ''' </summary>
    Public strINIFilePath As String = (System.Windows.Forms.Application.UserAppDataPath.Substring(0, System.Windows.Forms.Application.UserAppDataPath.LastIndexOf(System.IO.Path.DirectorySeparatorChar)) + System.IO.Path.DirectorySeparatorChar).Replace("WelroNex", "RennoRen")
    'Set up the path for the ini file
    Public Function ReadKey(ByVal strINIFileName As String, ByVal strSection As String, _
    ByVal strKey As String) As String
        Dim strTempString As String
        Dim nSize As Integer
        Dim lResult As Long
        Dim strDefault As String = "0"
        ' The 25500-space buffer bounds what can be read, since the API truncates longer values to
        ' fit nSize.
        Dim strReturnedString As String = (Space(25500))
        nSize = strReturnedString.Length
        lResult = modINIFile.GetPrivateProfileString _
        (strSection, strKey, strDefault, strReturnedString, nSize, _
        strINIFilePath & strINIFileName)
        ' The API returns the count of characters copied, without the terminating null, so Left
        ' drops the leftover padding; a stored "42" gives 2 and "42".
        strTempString = Microsoft.VisualBasic.Left(strReturnedString, CInt(lResult))
        ReadKey = strTempString
    End Function
    Public Sub WriteKey(ByVal strINIFileName As String, ByVal strSection As String, _
    ByVal strKey As String, ByVal strValue As String)
        ' Per the Windows API, passing Nothing as strValue deletes the key rather than writing it.
        WritePrivateProfileStringA(strSection, strKey, strValue, _
        strINIFilePath & strINIFileName)
    End Sub
End Module
