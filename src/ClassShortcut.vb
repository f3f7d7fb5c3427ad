' Creates a Windows shortcut on the current user's desktop through the WScript.Shell COM object,
' replacing any shortcut already saved under the same name.
Imports System.IO

Public Class ClassShortcut

    Sub CriaAtalho(shortcutName As String, fullpath As String, Optional iconFile As String = "")

        Dim shell = CreateObject("WScript.Shell")
        Dim pastadesktop As String = shell.SpecialFolders("Desktop")

        Dim caminho = IO.Path.Combine(pastadesktop, shortcutName & ".lnk")

        Dim shortcut = shell.CreateShortcut(caminho)
        ' A failed delete, such as when no old shortcut exists yet, is ignored.
        Try
            IO.File.Delete(caminho)
        Catch ex As Exception

        End Try

        shortcut.TargetPath = fullpath
        shortcut.WindowStyle = 1
        If Not String.IsNullOrEmpty(iconFile) Then
            ' Index 0 selects the first icon inside the given file.
            shortcut.IconLocation = iconFile & ", 0"
        End If
        shortcut.Description = shortcutName
        shortcut.WorkingDirectory = pastadesktop
        shortcut.Save()


    End Sub

End Class
