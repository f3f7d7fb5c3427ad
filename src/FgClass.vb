' Lets the Windows Forms message queue process pending messages, discarding any exception this
' raises.
Imports CatalogoPecas.MDIPrincipal2

Public Class FgClass

    Public Sub FgDoevents()
        Try
            Application.DoEvents()
        Catch ex As Exception

        End Try

    End Sub

End Class
