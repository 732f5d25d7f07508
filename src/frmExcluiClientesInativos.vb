' Deletes inactive client records. The number of months typed is turned into a cutoff date, which
' is shown in DataLimite_TextBox and recalculated on load and on every edit. The delete button
' first requires at least 12 months and a valid main admin password, then runs one DELETE using
' the date read back from that text box.
Imports System.Data.OleDb

Public Class frmExcluiClientesInativos

#Region "Form"

    Private Sub frmExcluiClientesInativos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim meses As Double = 18 ' Padrão

        Try
            ' The implicit Text-to-Double conversion throws on non-numeric text, so the default of
            ' 18 months is kept.
            meses = Me.Meses_TextBox.Text
        Catch ex As Exception
            meses = 18
        End Try

        Call CalculaDataLimite(meses)

    End Sub

#End Region

#Region "Rotinas"

    Private Sub CalculaDataLimite(ByVal num_meses As Double)

        Me.DataLimite_TextBox.Text = DateAdd(DateInterval.Month, -num_meses, Today).ToShortDateString

    End Sub


#End Region

#Region "Botoões"

    Private Sub Excluir_Button_Click(sender As Object, e As EventArgs) Handles Excluir_Button.Click

        If DadosOK() Then

            ProcessaExclusao()

        End If

    End Sub

    Private Function DadosOK() As Boolean

        Try

            ' The text is converted to a number for the comparison, so non-numeric input throws
            ' and lands in the same Catch as a value below 12. Writing "12" also fires
            ' TextChanged, which recalculates the cutoff date.
            If Me.Meses_TextBox.Text < 12 Then
                Me.Meses_TextBox.Text = "12"
                Throw New Exception("")
            End If

        Catch ex As Exception
            Me.Meses_TextBox.Text = "12"
            MessageBox.Show("Atenção: O limite mínimo para o número de meses são 12.")
            Return False
        End Try

        Try
            Return SenhaAdmPrincipalOk()
        Catch ex As Exception
            MessageBox.Show("Erro ao verificar a senha: " & ex.Message)
            Return False
        End Try

    End Function

    Private Sub Cancelar_Button_Click(sender As Object, e As EventArgs) Handles Cancelar_Button.Click

        Me.Close()

    End Sub

    Private Sub ProcessaExclusao()

        Try

            Dim conexao_OleDb As OleDbConnection = Nothing
            If Conexao.AbreConexaoBancoDados(conexao_OleDb, True, Nothing) Then

                ' The date is parsed back from the displayed text, so the deletion uses exactly
                ' the cutoff the user sees.
                Dim dataLimite As Date = Me.DataLimite_TextBox.Text
                ' Removes only clients whose Id_Cliente is above 200000, whose DataUltMov is set
                ' and earlier than the cutoff, and who have no rows in ContaCorrente.
                Dim sql As String = "DELETE FROM Clientes WHERE " _
                                & "(Id_Cliente > @Id_Limite " _
                                & "AND NOT ISNULL(DataUltMov) " _
                                & "AND DataUltMov < @DataLimite " _
                                & "AND Id_Cliente NOT IN (Select id_cliente From ContaCorrente))"

                Try
                    Oper_Dados.ExecutaSQL(conexao_OleDb, sql, "@Id_Limite", 200000, "@DataLimite", dataLimite)
                Finally
                    ' The connection is closed even if the statement throws; the error then
                    ' reaches the outer Catch.
                    conexao_OleDb.Close()
                End Try
                ' This message appears whether or not any rows were deleted.
                MessageBox.Show("Processada a exclusão de clientes inativos, se for o caso.")

            End If

        Catch ex As Exception
            MessageBox.Show("Erro na exclusão de clientes inativos: " & ex.Message)
        End Try

    End Sub

    Private Sub Meses_TextBox_LostFocus(sender As Object, e As EventArgs) Handles Meses_TextBox.LostFocus

        Try

            Dim meses As Double = Me.Meses_TextBox.Text
            Call CalculaDataLimite(meses)

        Catch ex As Exception
            MessageBox.Show("Número de meses inválido!")
        End Try

    End Sub

    Private Sub Meses_TextBox_TextChanged(sender As Object, e As EventArgs) Handles Meses_TextBox.TextChanged

        ' Errors are ignored here because half-typed values are expected while editing; LostFocus
        ' is the handler that reports invalid input.
        Try

            Dim meses As Double = Me.Meses_TextBox.Text
            Call CalculaDataLimite(meses)

        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "SenhaAutorizacao"
    ''' <summary>
    ''' Opens its own connection. If the connection cannot be opened, it returns False without
    ''' checking the password.
    ''' </summary>
    Private Function SenhaAdmPrincipalOk() As Boolean
        Dim Senha_Ok As Boolean = False
        Dim conexao_OleDb As OleDbConnection = Nothing

        If Conexao.AbreConexaoBancoDados(conexao_OleDb, True, Nothing) Then
            Senha_Ok = SenhaAdminPrincipal.SenhaOk(conexao_OleDb)
            conexao_OleDb.Close()
        End If

        Return Senha_Ok
    End Function
#End Region

End Class
