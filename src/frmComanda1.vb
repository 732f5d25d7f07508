' Declares part of a Windows Forms form: the WithEvents control fields it handles events from,
' constants for a separator, two mode values and product-code lengths, and the form's state, such
' as a connection, two data tables, ids, flags and settings. The constructor calls the base form
' constructor and then InitializeComponent before anything else. Dispose frees the components
' container only when disposing is True, and calls the base Dispose in every case.
Imports System.Data.OleDb
Imports System.Data
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO.Ports
Imports System.Threading
Imports System.Management
Imports Microsoft.Reporting.WinForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmComanda1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The digit, Enter, Clear and BackSpace keys are Labels rather than Buttons, so their Click
    ''' events come from the Label type; WithEvents lets Handles clauses attach to each of them.
    ''' </summary>
    Friend WithEvents Enter_Button As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Label
    Friend WithEvents Button0 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Label
    Friend WithEvents Clear_Button As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Label
    Friend WithEvents BackSpace_Button As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Label
    Friend WithEvents Salva_Button As System.Windows.Forms.Button
    Friend WithEvents Cancela_Button As System.Windows.Forms.Button
    Friend WithEvents ModoAlteracao_Label As System.Windows.Forms.Label
    Friend WithEvents EnviaPedidos_ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Hora_Label As System.Windows.Forms.Label
    Friend WithEvents HoraInclusao_Label As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents NomeGarcom_Label As System.Windows.Forms.Label
    Friend WithEvents NumeroCupom_Label As System.Windows.Forms.Label
    Friend WithEvents NomeConta_Label As System.Windows.Forms.Label
    Friend WithEvents TaxaServico_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Preço_Label As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer

    Const ESP_TRACO_ESP As String = " - "
    ''' <summary>
    ''' Two distinct mode values, 0 and 1, so a single Integer can record which mode the form is in.
    ''' </summary>
    Const kModoNormal As Integer = 0
    Const kModoAltExcl As Integer = 1
    ''' <summary>
    ''' Lower and upper length bounds, 6 and 13, for the product code field.
    ''' </summary>
    Const kTamMinCampoCodProd As Integer = 6
    Const kTamMaxCampoCodProd As Integer = 13
#Region " Fields "


#Region " Variaveis do Form "
    ''' <summary>
    ''' Nothing is assigned here, so the connection stays Nothing until code sets it.
    ''' </summary>
    Private m_Cn As OleDbConnection
    ''' <summary>
    ''' Both tables are created with the form, so they start empty rather than Nothing.
    ''' </summary>
    Private mDtComanda As New DataTable
    Private mdtProduto As New DataTable
    ''' <summary>
    ''' -1 cannot be a valid row index, so these start out pointing at no row.
    ''' </summary>
    Private m_Id As Integer = -1
    Private m_IdxRow As Integer = -1

    Private msSimboloMoeda As String = "R$"
    Private mbUsarTecladoVirtual As Boolean = False
    Private mbIncideTxServico As Boolean = True
    Private mbListarProdGrupalizado As Boolean = False
    Private miTempoMaxCancPedido As Integer = 10 'Minutos
    Private miTempoEnviarPedido As Integer = 0 'Minutos
    Private mi_Origem As Integer = 0
    Private msTaxaServico As Single = 0 ' percentual da taxa de serviço
    Private mdTaxaEntrega As Decimal = 0
    Private mi_IdGarcom As Integer = 0
    Private msNomeGarcom As String = String.Empty

    Private mi_IdConta As Integer = 0
    Private msNomeConta As String = String.Empty

    Private mbTravarForm As Boolean = True

    Private mbProdutoExiste As Boolean = False
    Private mbPrecoZero As Boolean = False

    Private mbEditFlag As Boolean = False

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds nine flags, indices 0 through 8, all False at
    ''' start.
    ''' </summary>
    Private maPermissao(8) As Boolean

    ' parametros do APARELHO 
    Private mbImpedirLancSemEstoque As Boolean = False
    Private mbMultiExclusao As Boolean = False
    Private mbFecharFormAposEncerrarCta As Boolean = True
    Private mbExigirSenhaExcluirProduto As Boolean = True
    Private mbExigirSenhaAlterarProduto As Boolean = True
    Private mbUsarCodBarraProd As Boolean = False
    Private mbSaltarFocoQuantidade As Boolean = False
    Private mbEditarTaxaServico As Boolean = False
    Private mbShowMsgPedidoNaoEnviado As Boolean = True
    Private mbFecharConta As Boolean = False
    Private mbCupomImpresso As Boolean = False
    Private miNumeroCupom As Integer = 0
    Private mdAdiantamento As Decimal = 0
    ''' <summary>
    ''' Kept as a String, so it can be put straight into a text field without conversion.
    ''' </summary>
    Private msDefaultQuantidade As String = "1"

    Private maDimensaoForm() As Integer = New Integer() {20, 50, 540, 1012}

    Private Const HEIGHT_MIN_TECLADO_VIRTUAL As Integer = 550

#End Region

#End Region

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, since the WithEvents fields
    ''' stay Nothing until then.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs even if freeing components
        ' throws.
        Try
            ' components can be Nothing when the form has no container components, so it is
            ' checked before use.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Both ListView column headers start as Nothing, meaning no column has been chosen for sorting
    ''' yet.
    ''' </summary>
    Private m_SortingColumn1 As ColumnHeader = Nothing
    Private m_SortingColumn2 As ColumnHeader = Nothing

End Class
