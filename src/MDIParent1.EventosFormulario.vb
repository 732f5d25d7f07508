' Runs the MDI main window's life cycle: startup, login, shutdown and resizing, plus a hook on the
' system close command. Load shows a splash while it reads connection data, the computer id,
' parameters and the saved layout into maDimensaoForm. Shown then logs in, loads product images
' and limits the menu if the licence expired. Closing may be cancelled, and the layout is saved on
' close.
Imports System.Data.OleDb    '# classes de acesso ao Access

Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.Management


Partial Public Class MDIParent1

    Inherits System.Windows.Forms.Form

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' &H112 is WM_SYSCOMMAND and &HF060 is SC_CLOSE, so this runs only on the system close
        ' command.
        If m.Msg = &H112 Then
            Dim kSC_CLOSE As New System.IntPtr(&HF060)
            If m.WParam = kSC_CLOSE Then

                ' maDimensaoForm holds top, left, height and width at indexes 0 to 3.
                Location = New Point(maDimensaoForm(1), maDimensaoForm(0))
                Size = New Size(maDimensaoForm(3), maDimensaoForm(2))
            End If
        End If

        ' Every message, including close, still goes to the base handler.
        MyBase.WndProc(m)
    End Sub

#Region " FORMULÁRIO BASE "

#Region " FORM LIFE TIME "

    Private Sub MDIParent1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        frmSplashScreen.Show()

        Main()
        Me.Icon = My.Resources.Comanda_ico

        LerDadosConexaoDB()
        gidComputador = LerIdComputador()

        LerDadosParametros(0)

        LerConfigForm(Me, maDimensaoForm,
                      True, True, True, Nothing, False)

        frmSplashScreen.Close()

    End Sub

    Private Sub MDIParent1_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Me.Login(0)

        ' Set by Login, so it must run first.
        If gidNivel > 0 Then
            DadosConexao_ToolStripMenuItem.Visible = True  ' Salvar dados conexão somente admin
        End If

        ImageList_Produtos.ImageSize = New Drawing.Size(20, 25)
        CarregaImageList(0)

        If gbLicencaVencida = True Then
            DesativaMenuComanda(gbLicencaVencida)
        End If

        LerDadosContribuinte()

    End Sub

    Private Sub MDIParent1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        e.Cancel = CancelExistOpenForm(MessageBoxDefaultButton.Button1, 3)

        ' Runs even when e.Cancel is True.
        SalvaConfigurações()

    End Sub

    Private Sub MDIParent1_FormClosed(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        SalvaConfigForm(Me, maDimensaoForm, Nothing)

    End Sub

    Private Sub MDIParent1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.StatusStrip.Visible Then
            If Me.ToolStripProgressBar1.Visible Then
                ' The progress bar takes the label's width while it is visible.
                Me.ToolStripProgressBar1.Width = Me.Width - kSubtraeWidthMeStatusLabel
            Else
                Me.ToolStripStatusLabel.Width = Me.Width - kSubtraeWidthMeStatusLabel
            End If
        End If
    End Sub

#End Region

#End Region


End Class
