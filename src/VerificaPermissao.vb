Imports System.Data.OleDb

Public Class VerificaPermissao

  ''' <summary>
  ''' Returns False when either account already has a coupon and the main admin password check
  ''' fails, or when any step throws. Otherwise it returns True. cn must be closed on entry and is
  ''' closed on every exit by Finally.
  ''' </summary>
  Public Function PermitidoTransfItensEntreContas(ByRef cn As OleDbConnection, _
                                                  ByVal id_conta_orig As Int32, _
                                                  ByVal id_conta_dest As Int32) As Boolean

    ' The comparison yields a Boolean column that is true when the account's NumeroCupom is above
    ' zero.
    Dim strSQL As String = _
      "SELECT (NumeroCupom > 0) AS CupomEmitido FROM Contas WHERE Id_Conta = @Id_Conta"

    Try
      cn.Open()

      Using cmd As New OleDbCommand

        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Id_Conta", id_conta_orig)

        Dim CupomEmitido1 As Boolean = CType(Oper_Dados.GetFirstColumn(cmd, strSQL, 0), Boolean)

        ' Reuses the same command and parameter for the destination account, so both checks run
        ' the identical query.
        cmd.Parameters.Item("@Id_Conta").Value = id_conta_dest

        Dim CupomEmitido2 As Boolean = CType(Oper_Dados.GetFirstColumn(cmd, strSQL, 0), Boolean)

        If CupomEmitido1 OrElse CupomEmitido2 Then

          If Not SenhaAdminPrincipal.SenhaOk(cn) Then

            MessageBox.Show(My.Resources.F20_MSG_SO_ADM_PRINC_PODE_TRANSFERIR, _
                            My.Resources.F20_TIT_SENHA_ADM_PRINCIPAL, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)

            Return False
          End If

        End If

      End Using

    Catch ex As Exception
      MessageBox.Show(ex.Message, _
                      ex.GetType().Name, _
                      MessageBoxButtons.OK, _
                      MessageBoxIcon.Error)
      Return False
    Finally
      cn.Close()
    End Try

    Return True

  End Function

End Class
