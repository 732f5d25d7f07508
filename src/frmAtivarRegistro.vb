''' <summary>
''' Ativação do registro: mostra a chave deste computador, que o usuário envia ao suporte (pelo
''' frmEnviarEmail), e confere a chave de liberação digitada. Devolve Yes quando o registro foi
''' ativado; a chave tem de passar por ChaveLiberaçãoOk e ser aceita pelo ActiveLock17.
''' </summary>
Public Class frmAtivarRegistro

    Private miIdAplicativo As Integer = 210
    Private ReadOnly mReg As New RegistroAplicativo
    Private ReadOnly mLock As New ActiveLock17

    Public WriteOnly Property IdAplicativo() As Integer
        Set(ByVal value As Integer)
            miIdAplicativo = value
        End Set
    End Property

    Private Sub frmAtivarRegistro_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Codigo_TextBox.Text = SeparaChave(mReg.ChaveEnviar(mLock.SoftwareCode, FSerialHD(), FSerialCPU(), PastaDBIguais, miIdAplicativo), 5)
        Usuario_TextBox.Text = mReg.LerUsuario(True)
    End Sub

    Private Sub Ativar_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Ativar_Button.Click
        Dim chave As String = Chave_TextBox.Text.Replace("-", "").Trim
        Dim fator, tipo As Integer, vencimento As Date, serial As String = String.Empty
        If chave.Length < 25 OrElse Not mReg.ChaveLiberaçãoOk(New OfuscaChave().DesofuscaChave(chave), mLock.SoftwareCode, fator, vencimento, tipo, serial) Then
            MessageBox.Show("Chave de liberação inválida.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf mLock(mLock.SoftwareCode) Then
            mReg.SalvaRegistroLicença(mLock.SoftwareCode, mLock.UsedDays, Today, vencimento, tipo, serial)
            mReg.SalvaChaveRegistro(chave, True)
            mReg.SalvaUsuario(Usuario_TextBox.Text.Trim, True)
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            MessageBox.Show("A chave de liberação não foi aceita pelo controle de licenças.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub Solicitar_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Solicitar_Button.Click
        Using frm As New frmEnviarEmail
            frm.Label_Aplicativo.Text = My.Application.Info.Title
            frm.Label_Identificação.Text = Codigo_TextBox.Text
            frm.ShowDialog(Me)
        End Using
    End Sub

End Class
