Imports System.Data.OleDb
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmQuadroSensivelToque
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form release its window handle and controls even if disposing
        ' the component list throws.
        Try
            ' disposing is False on the finalizer path, where other managed objects may already be
            ' finalized, so the component list is touched only when it is True.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes each component registered in it, while controls
                ' in the form's Controls collection are released by the base call below.
                components.Dispose()
            End If
        Finally
            ' The same disposing flag is passed on, so the base form frees managed resources only
            ' on an explicit Dispose and still releases its window handle on the finalizer path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with a Handles clause on these labels attach to their
    ''' events, and assigning a new Label to the field moves those handlers to the new instance.
    ''' </summary>
    Private WithEvents CaixaAlta As System.Windows.Forms.Label
    Private WithEvents Enter_ As System.Windows.Forms.Label
    Private WithEvents Virgula As System.Windows.Forms.Label
    Private WithEvents Label_0 As System.Windows.Forms.Label
    Private WithEvents Label_9 As System.Windows.Forms.Label
    Private WithEvents Label_8 As System.Windows.Forms.Label
    Private WithEvents Label_7 As System.Windows.Forms.Label
    Private WithEvents Label_6 As System.Windows.Forms.Label
    Private WithEvents Label_5 As System.Windows.Forms.Label
    Private WithEvents Label_4 As System.Windows.Forms.Label
    Private WithEvents BackSpace As System.Windows.Forms.Label
    Private WithEvents Label_3 As System.Windows.Forms.Label
    Private WithEvents Label_2 As System.Windows.Forms.Label
    Private WithEvents Label_1 As System.Windows.Forms.Label
    Private WithEvents Espaco As System.Windows.Forms.Label
    Private WithEvents Label_M As System.Windows.Forms.Label
    Private WithEvents Label_N As System.Windows.Forms.Label
    Private WithEvents Label_B As System.Windows.Forms.Label
    Private WithEvents Label_V As System.Windows.Forms.Label
    Private WithEvents Label_C As System.Windows.Forms.Label
    Private WithEvents Label_X As System.Windows.Forms.Label
    Private WithEvents Label_Z As System.Windows.Forms.Label
    Private WithEvents Label_D As System.Windows.Forms.Label
    ''' <summary>
    ''' Visual Basic accepts the non-ASCII letter in this identifier, but the source file must be
    ''' saved in an encoding that keeps the character intact.
    ''' </summary>
    Private WithEvents Label_Ç As System.Windows.Forms.Label
    Private WithEvents Label_L As System.Windows.Forms.Label
    Private WithEvents Label_K As System.Windows.Forms.Label
    Private WithEvents Label_J As System.Windows.Forms.Label
    Private WithEvents Label_H As System.Windows.Forms.Label
    Private WithEvents Label_G As System.Windows.Forms.Label
    Private WithEvents Label_F As System.Windows.Forms.Label
    Private WithEvents Label_S As System.Windows.Forms.Label
    Private WithEvents Label_A As System.Windows.Forms.Label
    Private WithEvents Label_P As System.Windows.Forms.Label
    Private WithEvents Label_O As System.Windows.Forms.Label
    Private WithEvents Label_I As System.Windows.Forms.Label
    Private WithEvents Label_U As System.Windows.Forms.Label
    Private WithEvents Label_Y As System.Windows.Forms.Label
    Private WithEvents Label_T As System.Windows.Forms.Label
    Private WithEvents Label_R As System.Windows.Forms.Label
    Private WithEvents Label_E As System.Windows.Forms.Label
    Private WithEvents Label_W As System.Windows.Forms.Label
    Private WithEvents Label_Q As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend makes the fields from here on reachable from any code in the same assembly, while the
    ''' key labels above are reachable only inside this class.
    ''' </summary>
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents fim_bt_2 As System.Windows.Forms.TextBox
    Friend WithEvents ini_bt_2 As System.Windows.Forms.TextBox
    Friend WithEvents f_bt_4 As System.Windows.Forms.TextBox
    Friend WithEvents h_bt_4 As System.Windows.Forms.TextBox
    Friend WithEvents w_bt_4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ImageList_Produtos As System.Windows.Forms.ImageList
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents h_img_4 As System.Windows.Forms.TextBox
    Friend WithEvents w_img_4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can update these
    ''' controls directly without marshalling through Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ImpedirRetorno_CheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The bare type name Button resolves only because System.Windows.Forms is imported at project
    ''' level, since this file imports only OleDb and Math.
    ''' </summary>
    Friend WithEvents AtivarCta_Button As Button

    ''' <summary>
    ''' One connection is kept as a field for the life of the form, and the Dispose override above
    ''' touches only the components container, so it does not close this connection.
    ''' </summary>
    Private m_cn As OleDbConnection

    ''' <summary>
    ''' Until assigned, this field is Nothing, and Visual Basic string comparison treats Nothing as
    ''' equal to an empty string.
    ''' </summary>
    Private ms_unidade_produto As String


    ''' <summary>
    ''' These sizes start at 0 until assigned, so a product button or image built before they are
    ''' set has zero size.
    ''' </summary>
    Private w_btn_prod As Int32
    Private h_btn_prod As Int32
    ''' <summary>
    ''' Font size is held as a whole number, and a Font built with a size of 0 throws
    ''' ArgumentException because the size must be greater than zero.
    ''' </summary>
    Private font_size_btn_prod As Int32
    ''' <summary>
    ''' Image size is kept apart from button size, so an image may be given dimensions that differ
    ''' from the button that shows it.
    ''' </summary>
    Private w_img_prod As Int32
    Private h_img_prod As Int32

End Class
