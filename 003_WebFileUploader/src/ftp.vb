''' <summary>
''' Declarations of WinINet calls. The A aliases take ANSI strings, and handles travel as
''' pointer-sized IntPtr, where 0 means the call failed.
''' </summary>
Public Class ftp


'' Support for ftp
Declare Function CloseConnection Lib "WININET.DLL" _
 Alias "InternetCloseHandle" (ByVal HINet As IntPtr) As Integer
Declare Function Open Lib "WININET.DLL" Alias "InternetOpenA" _
(ByVal sAgent As String, ByVal lAccessType As Integer, _
ByVal sProxyName As String, ByVal sProxyBypass As String, _
ByVal lFlags As Integer) As IntPtr
Declare Function Connect Lib "WININET.DLL" Alias "InternetConnectA" _
    (ByVal hInternetSession As IntPtr, ByVal sServerName As String, _
    ByVal nServerPort As Integer, ByVal sUsername As String, _
    ByVal sPassword As String, ByVal lService As Integer, _
    ByVal lFlags As Integer, ByVal lContext As Integer) As IntPtr
Declare Function PutFile Lib "WININET.DLL" Alias _
"FtpPutFileA" (ByVal hFtpSession As IntPtr, _
ByVal lpszLocalFile As String, ByVal lpszRemoteFile As String, _
ByVal dwFlags As Integer, ByVal dwContext As Integer) As Boolean
''' <summary>
''' With fFailIfExists True the call fails rather than overwrite an existing local file.
''' </summary>
Declare Function GetFile Lib "WININET.DLL" Alias _
"FtpGetFileA" (ByVal hFtpSession As IntPtr, _
ByVal lpszRemoteFile As String, ByVal lpszNewFile As String, _
ByVal fFailIfExists As Boolean, ByVal dwFlagsAndAttributes As Integer, _
ByVal dwFlags As Integer, ByVal dwContext As Integer) As Boolean
End Class
