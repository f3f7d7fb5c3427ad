Partial Public NotInheritable Class Frm_geral
    Inherits System.Windows.Forms.Form

#Region "Declarações"

    Private MemoriaVoltar As New List(Of String)
    Private AjustouTamanhoSplitMisto As Boolean = False
    Private ReadOnly StopWatchAtualizacao As New Stopwatch

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only on explicit disposal; during finalization the components may already be collected.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs even when disposing is False, so the form's own resources are still released.
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer

End Class
