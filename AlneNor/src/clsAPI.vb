Imports System.Text

Public Class clsAPI
    ''kernel32的ini读写函数, 供modSetAPI使用.
    ' Lib "kernel32", not "kernel32.dll": Mono's own config maps "kernel32.dll" to __Internal, which lacks these two.
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" _
    (ByVal lpApplicationName As String, ByVal lpKeyName As String,
    ByVal lpString As String, ByVal lpFileName As String) As Integer

    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String,
     ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer,
     ByVal lpFileName As String) As Integer
End Class
