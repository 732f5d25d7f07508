''' <summary>
''' Shows a modal password dialog for user id 1 when b_admin_principal is set, otherwise for
''' m_Inicial.gidUsuario, and returns the dialog's SenhaOk only when the dialog closes with OK.
''' </summary>
Public Class SenhaAdminSuperior
    Public Shared Function SenhaOk(ByRef cn As Data.OleDb.OleDbConnection _
                                   , Optional ByVal b_admin_principal As Boolean = False) As Boolean
        Dim ok As Boolean = False

        Dim frm As New frmSenhaAdministrador
        frm.ConexaoOleDB = cn

        If b_admin_principal = True Then
            frm.Id_Usuario = 1
        Else
            frm.Id_Usuario = m_Inicial.gidUsuario
        End If

        If frm.ShowDialog = DialogResult.OK Then
            ok = frm.SenhaOk
        End If


        frm.Dispose()
        Return ok
    End Function

End Class
