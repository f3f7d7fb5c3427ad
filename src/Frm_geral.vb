' Holds instance state for the Frm_geral Windows form in private fields: a row index, a date,
' Boolean flags, two string selections, two WinForms timers and a view option typed by an enum
' nested in Frm_geral.
Imports System.Net.Mail
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.Text.RegularExpressions
Imports CatalogoPecas.dlg_msg
Imports CatalogoPecas.Utils

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class Frm_geral
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Defaults to 0 until assigned.
    ''' </summary>
    Private manipulatedRow As Integer
    Private m_dataNovidade As DateTime
    ''' <summary>
    ''' Defaults to False until set.
    ''' </summary>
    Private m_PrecisaRefazerConsulta As Boolean

    Private UltimaOpcaoSelecionada As String
    Private CampoAtualMouse As String
    ''' <summary>
    ''' Both timers are Nothing until created, and as System.Windows.Forms.Timer their Tick handlers
    ''' run on the UI thread.
    ''' </summary>
    Private dpTimerDestaque As System.Windows.Forms.Timer
    Private dpTimerFimDestaque As System.Windows.Forms.Timer
    Private OpcaoVisualizacaoSelecionada As Frm_geral.EnumOpcaoVisualizacao
    Private MostraPainelPesquisaAvancada As Boolean

End Class
