' Declares private state for one part of a partial form class: a component container, an integer,
' and two parallel groups of six string fields.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Net.Mail
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial NotInheritable Class Frm_comparar
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Private RESPOSTA As Integer
    ''' <summary>
    ''' The numeric suffixes here match those of the m_ImagemInformada fields below, so fields with
    ''' the same number form a pair.
    ''' </summary>
    Private m_RefAcesso1 As String
    Private m_RefAcesso2 As String
    Private m_RefAcesso3 As String
    Private m_RefAcesso4 As String
    Private m_RefAcesso6 As String
    Private m_RefAcesso7 As String

    Private m_ImagemInformada1 As String
    Private m_ImagemInformada2 As String
    Private m_ImagemInformada3 As String
    Private m_ImagemInformada4 As String
    Private m_ImagemInformada6 As String
    Private m_ImagemInformada7 As String
End Class
