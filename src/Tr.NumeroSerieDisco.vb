Imports System.Text

Partial Public Class Tr

    ''' <summary>
    ''' Binds the ANSI form of the Win32 volume query, and only its serial number output is used
    ''' here.
    ''' </summary>
    Private Declare Function GetVolumeInformation Lib "kernel32" Alias "GetVolumeInformationA" (
        ByVal lpRootPathName As String,
        ByVal lpVolumeNameBuffer As String,
        ByVal nVolumeNameSize As Integer,
        ByRef lpVolumeSerialNumber As Integer,
        ByRef lpMaximumComponentLength As Integer,
        ByRef lpFileSystemFlags As Integer,
        ByVal lpFileSystemNameBuffer As String,
        ByVal nFileSystemNameSize As Integer) As Integer

    ''' <summary>
    ''' strDrive is the root path of a volume, such as "C:\" with a trailing backslash; this is an
    ''' instance method, so callers need a Tr object.
    ''' </summary>
    Public Function DriveSerialNumber(ByRef strDrive As String) As String
        Dim serialNum As Integer
        Dim maxCNLen As Integer
        Dim volFlags As Integer
        Dim volNameBuf As StringBuilder = New StringBuilder(260)
        Dim fileSysNameBuf As StringBuilder = New StringBuilder(260)
        Try
            ' The API's return value is ignored, so if the call fails, serialNum stays 0 and the
            ' result is "0".
            GetVolumeInformation(strDrive, volNameBuf.ToString(),
                260, serialNum, maxCNLen, volFlags, fileSysNameBuf.ToString,
                260)
            ' Hex writes the 32-bit serial in uppercase hex without leading zeros, and negative
            ' values come out in two's-complement form, so -1 becomes FFFFFFFF.
            DriveSerialNumber = Hex(serialNum)
        Catch ex As Exception
            ' An exception raised by the call returns an empty string.
            DriveSerialNumber = ""
        End Try
    End Function 'DriveSerialNumber

End Class
