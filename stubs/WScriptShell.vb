' Stand-in for the Windows Script Host shell object (ProgId "WScript.Shell"), which is COM and does not
' exist on this machine. CreateObject("WScript.Shell") in ClassShortcut makes this class instead. It
' offers only what ClassShortcut calls: the desktop folder and a shortcut whose Save writes the
' shortcut file (as plain "Name=Value" lines).
<Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WScriptShell

    Public ReadOnly Property SpecialFolders(nome As String) As String
        Get
            If nome = "Desktop" Then Return Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            Return Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        End Get
    End Property

    Public Function CreateShortcut(caminho As String) As WScriptShortcut
        Return New WScriptShortcut(caminho)
    End Function

End Class

Public Class WScriptShortcut

    Private ReadOnly m_Caminho As String
    Public Property TargetPath As String
    Public Property WindowStyle As Integer
    Public Property IconLocation As String
    Public Property Description As String
    Public Property WorkingDirectory As String

    Public Sub New(caminho As String)
        m_Caminho = caminho
    End Sub

    Public Sub Save()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(m_Caminho))
        IO.File.WriteAllLines(m_Caminho, {"TargetPath=" & TargetPath, "WindowStyle=" & WindowStyle, "IconLocation=" & IconLocation,
                                         "Description=" & Description, "WorkingDirectory=" & WorkingDirectory})
    End Sub

End Class
